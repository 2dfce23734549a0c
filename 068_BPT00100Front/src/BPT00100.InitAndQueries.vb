' Runs form startup, record locking and the service lookups for BPT00100. When another program
' opens the form with a BPT00100DTO, startup jumps to the detail page and loads that record in a
' view-only layout; without one, the form starts on its list with the first property selected.
' Locking and unlocking build one composite key on BPT_TRANSACTION_HD from company, property,
' transaction code, reference date and reference number. The combo loaders set a streaming
' context, call the streaming service, then bind the rows that come back to binding sources.
' Startup and the combo loaders rethrow their errors, while checkEditFromTenantApps and
' getReferenceNo show them and return the default value instead.
Imports R_Common
Imports R_FrontEnd
Imports BPT00100Common
Imports BPT00100FrontResources
Imports System.ServiceModel
Imports BPT00100Front.BPT00100ServiceRef
Imports BPT00100Front.BPT00100StreamingServiceRef

Partial Public Class BPT00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Any step that throws skips all later steps. A non-null poParameter that is not a BPT00100DTO
    ''' makes DirectCast throw, and that error is also collected and rethrown at the end.
    ''' </summary>
    Private Sub BPT00100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As R_Exception
        Dim loResources As New Resources_Dummy_Class()
        loEx = New R_Exception()

        Try
            pvList.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_pvList")
            pvDetail.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_pvDetail")
            btnLookupTenant.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_lookupTenant")
            btnLookupUnit.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_lookupUnit")
            'To Get Combo Property Data
            GetCmbProperty()

            ' Defaults the list page to the first property only when the combo received rows.
            If bsCmbProperty.Count > 0 Then
                cmbProperty.SelectedIndex = 0
            End If

            If poParameter IsNot Nothing Then
                goParam = DirectCast(poParameter, BPT00100DTO)

                ' A property passed by the caller replaces the default first selection.
                cmbProperty.SelectedValue = goParam._CPROPERTY_ID
                txtReferenceNo.Text = goParam._CREFERENCE_NO
                pv.SelectedPage = pvDetail
                ' Keeps only the caller's key fields and adds the current user and language, then
                ' has conForm.R_GetEntity load that record into the detail view.
                Dim loParam As New BPT00100DTO() With {
                    ._CPROPERTY_ID = goParam._CPROPERTY_ID,
                    ._CREFERENCE_NO = goParam._CREFERENCE_NO,
                    ._CUSER_ID = gcUserId,
                    ._CLANG_ID = gcLanguageId
                }

                conForm.R_GetEntity(loParam)
                ' Opened from another program, the form is view-only: approve and reject are off,
                ' the list page is disabled and the first page tab is collapsed so the user cannot
                ' return to it.
                btnApprove.Enabled = False
                btnReject.Enabled = False
                pvList.Enabled = False
                pv.Pages(0).Item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                ' The realization status and working-status column appear only in this mode; the
                ' Else branch hides them.
                lblRealizationStatus.Visible = True
                txtRealizationStatus.Visible = True
                gvDetail.Columns("_CWORKING_STATUS_NAME").IsVisible = True
            Else
                lblRealizationStatus.Visible = False
                txtRealizationStatus.Visible = False
                gvDetail.Columns("_CWORKING_STATUS_NAME").IsVisible = False
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' If poEntity is Nothing, plSuccessLockUnlock stays unchanged and no lock call is made.
    ''' DirectCast of Nothing yields Nothing, so casting before the check does not throw.
    ''' </summary>
    Private Sub BPT00100_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loTemp As BPT00100DTO
        Dim lcKeyValue As String
        Dim loParLock As R_LockPar
        loParLock = New R_LockPar
        Dim loResultLock As R_LockingResult = New R_LockingResult
        Dim loParUnLock As R_UnlockPar
        loParUnLock = New R_UnlockPar


        loTemp = DirectCast(poEntity, BPT00100DTO)

        If poEntity IsNot Nothing Then
            If peLockUnlock = R_eLockUnlock.R_Lock Then
                loParLock.Company_Id = R_GlobalVar.CompId
                loParLock.User_Id = R_GlobalVar.UserId
                loParLock.Program_Id = "BPT00100"
                loParLock.Table_Name = "BPT_TRANSACTION_HD"
                ' Example: company C1, property P1, code T, reference date D1 and reference no R1
                ' give "C1-P1-T-D1-R1". This key must match the one built in the unlock branch.
                lcKeyValue = R_GlobalVar.CompId & "-" &
                           loTemp._CPROPERTY_ID & "-" &
                           loTemp._CTRANSACTION_CODE & "-" &
                           loTemp._CREFERENCE_DATE & "-" &
                           loTemp._CREFERENCE_NO
                loParLock.Key_Value = lcKeyValue
                loResultLock = R_LockingClient.R_Lock(loParLock)
            ElseIf peLockUnlock = R_eLockUnlock.R_UnLock Then
                loParUnLock.Company_Id = R_GlobalVar.CompId
                loParUnLock.User_Id = R_GlobalVar.UserId
                loParUnLock.Program_Id = "BPT00100"
                loParUnLock.Table_Name = "BPT_TRANSACTION_HD"
                lcKeyValue = R_GlobalVar.CompId & "-" &
                                loTemp._CPROPERTY_ID & "-" &
                                loTemp._CTRANSACTION_CODE & "-" &
                                loTemp._CREFERENCE_DATE & "-" &
                                loTemp._CREFERENCE_NO
                loParUnLock.Key_Value = lcKeyValue
                loResultLock = R_LockingClient.R_Unlock(loParUnLock)
            End If

            plSuccessLockUnlock = loResultLock.IsSuccess
        End If

        ' Errors from the locking service come back inside the result rather than as thrown
        ' exceptions, so they are raised here.
        If Not loResultLock.Exception Is Nothing Then
            loResultLock.Exception.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Returns the service's answer. If a fault occurs, the error is displayed and False is
    ''' returned, the Boolean default.
    ''' </summary>
    Private Function checkEditFromTenantApps(poParam As BPT00100DTO) As Boolean
        Dim lcRtn As Boolean
        Dim loEx As R_Exception
        Dim loParam As BPT00100DTO

        Dim loClient As BPT00100ServiceClient

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.Base, cService)
        loEx = New R_Exception
        loParam = poParam
        Try
            lcRtn = loClient.checkEditFromTenantApps(poParam)
            ' Closes the client on success; Finally closes it only if it is still open, which
            ' covers the failure paths.
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' A typed fault carries the server's exception list, whose entries are copied one by
            ' one. Any other fault or exception is added as a single entry.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
        Return lcRtn
    End Function
    ''' <summary>
    ''' Fills the property combos on both the list page and the detail page from the streaming
    ''' service.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim loStreamingCmb As BPT00100StreamingServiceClient
        Dim loEx As R_Exception
        Dim loResult As List(Of ComboBoxDTO)
        Dim loCmb As List(Of ComboBoxDTO)

        loStreamingCmb = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100StreamingService, BPT00100StreamingServiceClient)(e_ServiceClientType.Streaming, cServiceStreaming)
        loEx = New R_Exception
        loResult = New List(Of ComboBoxDTO)
        loCmb = New List(Of ComboBoxDTO)
        Try
            Dim loContext As New Dictionary(Of String, Object)
            loContext("CCOMPANY_ID") = gcCompanyId
            loContext("CUSER_ID") = gcUserId
            ' The company and user reach getComboPropertyList through this context, so it must be
            ' set before the call.
            R_Utility.R_SetStreamingContext(loContext)
            Dim loStreamProperty = loStreamingCmb.getComboPropertyList()
            Dim loStreamReader = R_StreamUtility(Of Byte()).ReadFromMessage(loStreamProperty)
            loResult = R_Utility.R_CombineData(Of ComboBoxDTO)(loStreamReader)

            ' Copying stops at the first Nothing item, so any rows after it are dropped.
            For Each loItem As ComboBoxDTO In loResult
                If loItem IsNot Nothing Then
                    loCmb.Add(loItem)
                Else
                    Exit For
                End If
            Next

            ' Both binding sources get the same list instance, so the two property combos share
            ' their items.
            bsCmbProperty.DataSource = loCmb
            bsCmbPropertyDetail.DataSource = loCmb

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStreamingCmb IsNot Nothing Then
                If loStreamingCmb.State <> CommunicationState.Closed Then
                    loStreamingCmb.Close()
                End If
                loStreamingCmb = Nothing
            End If
        End Try

        ' Unlike the base-service calls, a failure here is rethrown instead of displayed.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Loads units filtered by the property and tenant in poParam. A Nothing poParam fails inside
    ''' the Try, and that error is rethrown at the end.
    ''' </summary>
    Private Sub GetCmbUnit(poParam As BPT00100DTO)
        Dim loStreamingCmb As BPT00100StreamingServiceClient
        Dim loEx As R_Exception
        Dim loResult As List(Of ComboBoxDTO)
        Dim loCmb As List(Of ComboBoxDTO)
        Dim loTemp As BPT00100DTO = poParam

        loStreamingCmb = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100StreamingService, BPT00100StreamingServiceClient)(e_ServiceClientType.Streaming, cServiceStreaming)
        loEx = New R_Exception
        loResult = New List(Of ComboBoxDTO)
        loCmb = New List(Of ComboBoxDTO)
        Try
            Dim loContext As New Dictionary(Of String, Object)
            loContext("CPROPERTY_ID") = loTemp._CPROPERTY_ID
            loContext("CTENANT_ID") = loTemp._CTENANT_ID
            R_Utility.R_SetStreamingContext(loContext)
            Dim loStreamProperty = loStreamingCmb.getComboUnitList()
            Dim loStreamReader = R_StreamUtility(Of Byte()).ReadFromMessage(loStreamProperty)
            loResult = R_Utility.R_CombineData(Of ComboBoxDTO)(loStreamReader)

            ' Uses the same rule as the property list: rows after the first Nothing item are
            ' ignored.
            For Each loItem As ComboBoxDTO In loResult
                If loItem IsNot Nothing Then
                    loCmb.Add(loItem)
                Else
                    Exit For
                End If
            Next

            bsCmbUnit.DataSource = loCmb

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStreamingCmb IsNot Nothing Then
                If loStreamingCmb.State <> CommunicationState.Closed Then
                    loStreamingCmb.Close()
                End If
                loStreamingCmb = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Returns the DTO the service produces from poParam. If an error occurs, it is displayed and
    ''' Nothing is returned.
    ''' </summary>
    Private Function getReferenceNo(poParam As BPT00100DTO) As BPT00100DTO
        Dim loResult As BPT00100DTO
        Dim loEx As R_Exception
        Dim loRtnList As List(Of BPT00100DTO)

        Dim loClient As BPT00100ServiceClient

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.Base, cService)
        loEx = New R_Exception
        loRtnList = New List(Of BPT00100DTO)
        Try
            loResult = loClient.getReferenceNo(poParam)
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
        Return loResult
    End Function

End Class
