' Maintains the approval users of one transaction code in a property: which users approve,
' optionally grouped by department, in what sequence and with what value, and an optional list of
' replacement users for each approver. R_Init_From_Master first copies company, user, property,
' transaction and mode settings from the caller into fields. When department approval is on, it
' also fills the department combo, then loads the approver grid through the streaming service. The
' conductor conTransApproval drives the single-record cycle of lock, get, add, validate, save and
' delete, taking its keys from bsDetail and bsTransApprovalList. Replacement rows are edited in
' gvReplacement and copied into the saved entity by R_Saving. Fields such as GCPROPERTY_ID,
' VAR_TRANSACTION_CODE, _Approval and cancelFlag are shared across the handlers, so the init
' handler must run before any other.
Imports R_Common
Imports R_FrontEnd

Imports BIMASAKTI_LookUp
Imports Telerik.WinControls.UI
Imports GSM01000Front.GSM01020ServiceRef
Imports GSM01000Front.GSM01020StreamingServiceRef
Imports GSM01000Common

Public Class GSM01020

#Region " Constanta "
    'SERVICE PROGRAM
    Const cServiceName As String = "GSM01000Service/GSM01020Service/GSM01020Service.svc"
    Const cServiceNameStream As String = "GSM01000Service/GSM01020Service/GSM01020StreamingService/GSM01020StreamingService.svc"
#End Region
#Region " Constructor "
    ''' <summary>
    ''' InitializeComponent creates the grids, binding sources and conductors that every handler
    ''' below touches, so no event can be handled before it runs.
    ''' </summary>
    Public Sub New()

        ' Add any initialization after the InitializeComponent() call.
        InitializeComponent()

    End Sub
#End Region

#Region " Main Form Properties "
    ''' <summary>
    ''' Filled from the caller's _cUpdateBy; used as the user in the lock and unlock parameters and
    ''' as _cUserLogin on save.
    ''' </summary>
    Private lcUserId As String
    Private lcCompId As String
    Private lcLang As String
    ''' <summary>
    ''' Department-approval switch from the caller. When True, the department combo is loaded and
    ''' required, the grid is grouped by department and department codes are trimmed. When False,
    ''' the department code is sent as empty or Nothing.
    ''' </summary>
    Private _Approval As Boolean
    ''' <summary>
    ''' Set True when a new record is added, and back to False after a successful save or delete.
    ''' </summary>
    Private _Flag As Boolean
    Private _FlagRecord As Boolean
    ''' <summary>
    ''' Transaction code from the caller; used in the lock key, the next-sequence query, the
    ''' replacement list context and the sequence popup. Other handlers read the same code from
    ''' bsDetail.Current, which init fills from the same parameter.
    ''' </summary>
    Private VAR_TRANSACTION_CODE As String
    ''' <summary>
    ''' Approval mode string from the caller; the value "3" makes the add and edit handlers disable
    ''' spinMinValue.
    ''' </summary>
    Private cApprovalMode As String
    ''' <summary>
    ''' Department code of the record being deleted, captured in R_ServiceDelete so that
    ''' R_AfterDelete can renumber the users left in that department.
    ''' </summary>
    Private lcDeletedDept As String
    Private Const cServiceNameSIAPP_PUB As String = "SIAPP_PUB_DTOService/SIAPP_PUB_DTOService.svc"


#End Region

#Region " R_Event "
    'Get Data By Master
    Private Sub GSM01020_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        ' One business-entity client serves the department combo load in this handler and is
        ' closed at the end of the Try.
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, cServiceName)
        Dim loEx As New R_Exception
        Dim llCmbSource As New List(Of GSM01020CmbDTO)
        Try
            luvUser.R_Title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_lookUpUser")
            ' poParameter is typed Object, so these members are bound at run time; a caller object
            ' without them raises an error, which is collected in loEx and rethrown at the end.
            lcCompId = poParameter._cCompanyId
            lcUserId = poParameter._cUpdateBy
            _Approval = poParameter._lApprovalDept
            cApprovalMode = poParameter._cApprovalMode
            lcLang = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

            VAR_TRANSACTION_CODE = poParameter._cTransactionCode
            ' Later service calls and lookups read GCPROPERTY_ID, so it must be set here before
            ' the grid refresh below.
            GCPROPERTY_ID = poParameter._CPROPERTY_ID

            ' bsDetail holds one header DTO for the whole form; the refresh below and the get,
            ' validation, save and delete handlers take _cTransactionCode from bsDetail.Current.
            bsDetail.DataSource = New GSM01020DTO With {
                    ._CPROPERTY_ID = GCPROPERTY_ID,
                    ._cUserId = lcUserId,
                    ._cTransactionCode = VAR_TRANSACTION_CODE,
                    ._cTransactionName = poParameter._cTransactionName,
                    ._lDeptMode = poParameter._lDeptMode
                    }

            ' The combo is only filled in department mode; otherwise it stays empty and AfterAdd
            ' disables it.
            If _Approval = True Then
                llCmbSource = lcClient.getCmbDept(New GSM01020DTO With {._CPROPERTY_ID = GCPROPERTY_ID})

                For Each x In llCmbSource
                    ' Codes are trimmed so the combo values match the trimmed department codes
                    ' from the list load and the record fetch, e.g. a padded "D01  " becomes
                    ' "D01".
                    x._cCode = x._cCode.Trim
                Next

                bsCmbDept.DataSource = llCmbSource
            End If

            ' Raises gvTransApprove_R_ServiceGetListRecord with this DTO as poEntity; that handler
            ' needs only the property and transaction code.
            gvTransApprove.R_RefreshGrid(New GSM01020DTO With {._CPROPERTY_ID = GCPROPERTY_ID,
                                         ._cTransactionCode = DirectCast(bsDetail.Current, GSM01020DTO)._cTransactionCode})

            ' Grouping is applied after the refresh so the loaded rows appear under collapsed
            ' department headers; the same block runs again after the sequence popup closes with
            ' OK.
            If _Approval = True Then
                gvTransApprove.MasterTemplate.EnableFiltering = False
                gvTransApprove.TableElement.CellSpacing = -1
                gvTransApprove.TableElement.TableHeaderHeight = 35                'set ketinggian header
                gvTransApprove.TableElement.GroupHeaderHeight = 30            ' set ketinggian group 
                gvTransApprove.TableElement.RowHeight = 25                    ' set ketinggian row
                GroupBy()
                gvTransApprove.MasterTemplate.CollapseAllGroups()
            End If

            lcClient.Close()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors from any step are gathered in loEx and raised once here, so the caller sees one
        ' combined exception.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Clears the old descriptors first, so the repeated calls from init and from the popup handler
    ''' never stack a second grouping.
    ''' </summary>
    Private Sub GroupBy()
        gvTransApprove.GroupDescriptors.Clear()
        ' Groups rows by _cDeptName; Chr(34) supplies the double quotes around the "{0}: {1}"
        ' header format, whose two placeholders the grid fills with the group field and its value.
        gvTransApprove.GroupDescriptors.Add(New GridGroupByExpression("_cDeptName as _cDeptName format " & Chr(34) & "{0}" & ": {1}" & Chr(34) & " Group By _cDeptName"))
    End Sub

    ''' <summary>
    ''' Walks the children of a group row, collapses each nested group row and recurses into it, so
    ''' groups at every depth below row end up closed; plain data rows are skipped by the TryCast.
    ''' </summary>
    Private Sub Collapse(ByVal row As GridViewGroupRowInfo)
        For Each childRow As GridViewRowInfo In row.ChildRows
            Dim group As GridViewGroupRowInfo = TryCast(childRow, GridViewGroupRowInfo)
            If group IsNot Nothing Then
                group.IsExpanded = False
                Collapse(group)
            End If
        Next
    End Sub

    'LockUnlock Record
    Private Sub GSM01020_R_LockUnlock(ByVal peLockUnlock As R_FrontEnd.R_eLockUnlock, ByVal poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loResult As R_FrontEnd.R_LockingResult
        Dim loEntity As GSM01020DTO = DirectCast(poEntity, GSM01020DTO)

        If (peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock) Then
            Dim loPararameterLock As R_Common.R_LockPar

            With loPararameterLock
                .Company_Id = lcCompId
                .User_Id = lcUserId
                .Program_Id = "GSM01020"
                .Table_Name = "GSM_TRANSACTION_APPROVAL"
                ' The key joins company, transaction code, selected department and typed user with
                ' single spaces, e.g. "C01 T01 D01 U01". The unlock branch builds the identical
                ' string, so the combo and user box must hold the same values at unlock time for
                ' the right lock to be released.
                .Key_Value = lcCompId + " " + VAR_TRANSACTION_CODE + " " + cmbDeptCode.SelectedValue + " " + txtUser.Text
            End With

            ' Success is copied straight from the locking result; on failure plSuccessLockUnlock
            ' stays False and the conductor does not go on with the edit.
            loResult = R_FrontEnd.R_LockingClient.R_Lock(loPararameterLock)
            If loResult.IsSuccess = True Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If

        ElseIf (peLockUnlock = R_FrontEnd.R_eLockUnlock.Unlock) Then

            Dim loPararameterUnlock As R_Common.R_UnlockPar

            With loPararameterUnlock
                .Company_Id = lcCompId
                .User_Id = lcUserId
                .Program_Id = "GSM01020"
                .Table_Name = "GSM_TRANSACTION_APPROVAL"
                .Key_Value = lcCompId + " " + VAR_TRANSACTION_CODE + " " + cmbDeptCode.SelectedValue + " " + txtUser.Text
            End With

            loResult = R_FrontEnd.R_LockingClient.R_Unlock(loPararameterUnlock)
            If loResult.IsSuccess = True Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the approver rows for the grid from the streaming service; poEntity is the DTO passed
    ''' to R_RefreshGrid.
    ''' </summary>
    Private Sub gvTransApprove_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvTransApprove.R_ServiceGetListRecord
        Dim lcClient As GSM01020StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020StreamingService, _
                                                                              GSM01020StreamingServiceClient)(e_ServiceClientType.StreamingService, _
                                                                                                        cServiceNameStream)
        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM01020UserAppDTO)

        Try
            With DirectCast(poEntity, GSM01020DTO)
                ' getListAppUser takes no arguments, so property and transaction code travel as
                ' streaming-context values that must be set before the call.
                R_Common.R_Utility.R_SetStreamingContext("cPropertyId", ._CPROPERTY_ID)
                R_Common.R_Utility.R_SetStreamingContext("cTransactionCode", ._cTransactionCode)
            End With

            Dim StreamRead As IEnumerable(Of Byte())

            Dim client As ServiceModel.Channels.Message = lcClient.getListAppUser()

            ' The response message is read as byte chunks, and R_CombineData turns those chunks
            ' into a list of GSM01020UserAppDTOnon.
            StreamRead = R_StreamUtility(Of Byte()).ReadFromMessage(client)

            Dim loResultReceive As List(Of GSM01020UserAppDTOnon) = R_Utility.R_CombineData(Of GSM01020UserAppDTOnon)(StreamRead)

            For Each item In loResultReceive

                ' The loop stops at the first Nothing entry, so any items after it are dropped.
                If Not item Is Nothing Then
                    loResult.Add(New GSM01020UserAppDTO With {
                                 ._cUserId = item.cUserId,
                                 ._cDeptCode = item.cDeptCode.Trim,
                                 ._cDeptName = item.cDeptName,
                                 ._nValue = item.nValue,
                                 ._cUserName = item.cUserName
                                 })
                Else
                    Exit For
                End If

            Next

            ' The converted list is handed back to the grid as its rows.
            poListEntityResult = loResult

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed whether or not the call failed, unless it is already closed.
            If lcClient IsNot Nothing Then
                If lcClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    'Get Record by conductor
    Private Sub conTransApproval_R_BeforeCancel(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conTransApproval.R_BeforeCancel
        ' Marks a cancel in progress, so the combo and checkbox change events raised while values
        ' are restored skip their reset logic; R_Display in Normal mode clears the flag again.
        cancelFlag = True
    End Sub

    Private Sub conTransApproval_R_CheckEdit(ByVal poEntity As Object, ByRef plValid As Boolean) Handles conTransApproval.R_CheckEdit
    End Sub

    ''' <summary>
    ''' Builds the record key from the selected grid row (department and user) and the header
    ''' (transaction code); _lDeptMode tells the service whether the department code takes part.
    ''' </summary>
    Private Sub conTransApproval_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles conTransApproval.R_ServiceGetRecord
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                              GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                        cServiceName)
        Dim loEx As New R_Exception
        Dim loKey As New GSM01020DTO
        Dim loResult As GSM01020DTO

        Try
            With loKey
                ._cCompanyId = lcCompId
                ._CPROPERTY_ID = GCPROPERTY_ID
                ._cDeptCode = DirectCast(bsTransApprovalList.Current, GSM01020UserAppDTO)._cDeptCode
                ._cTransactionCode = DirectCast(bsDetail.Current, GSM01020DTO)._cTransactionCode
                ._cUserId = DirectCast(bsTransApprovalList.Current, GSM01020UserAppDTO)._cUserId
                ._lDeptMode = _Approval
            End With

            loResult = lcClient.Svc_R_GetRecord(loKey)
            lcClient.Close()

            ' The user id is always trimmed, and the department code only in department mode,
            ' where a department is required; this keeps the values comparable with the trimmed
            ' combo and grid codes.
            With loResult
                ._cUserId = ._cUserId.Trim
                If _Approval = True Then
                    ._cDeptCode = ._cDeptCode.Trim
                End If
            End With

            poEntityResult = loResult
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
    ''' Syncs controls with the conductor mode. In Normal mode it resets cancelFlag, sets the
    ''' checkbox from the record and reloads the replacement grid, using the record as the key for
    ''' department and user. In Edit mode the replacement grid is enabled only when replacement is
    ''' checked; in Add mode it is disabled.
    ''' </summary>
    Private Sub conTransApproval_R_Display(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conTransApproval.R_Display
        Dim loEx As New R_Exception

        Try
            If peMode = R_Conductor.e_Mode.Normal Then
                Me.cancelFlag = False
                If Not poEntity Is Nothing Then
                    ' poEntity is typed Object, so _lReplacement is read by late binding.
                    chkReplace.Checked = poEntity._lReplacement
                    gvReplacement.R_RefreshGrid(poEntity)
                Else
                    chkReplace.Checked = False
                End If
                ' Clears the error icon that txtUser_LostFocus may have set for an unknown user.
                errProvid.SetError(txtUserName, "")
            ElseIf peMode = R_Conductor.e_Mode.EDIT Then
                gvReplacement.Enabled = chkReplace.Checked
            ElseIf peMode = R_Conductor.e_Mode.Add Then
                gvReplacement.Enabled = False
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' In Add mode the department combo can only be used in department mode.
    ''' </summary>
    Private Sub conTransApproval_R_SetHasData(ByVal plEnable As Boolean) Handles conTransApproval.R_SetHasData
        If Me.conTransApproval.R_Mode = R_Conductor.e_Mode.Add Then
            cmbDeptCode.Enabled = _Approval
        End If
    End Sub

    Private Sub conTransApproval_R_SetOther(ByVal plEnable As Boolean) Handles conTransApproval.R_SetOther
        ' The replacement grid is enabled exactly when plEnable is False.
        gvReplacement.Enabled = Not (plEnable)
    End Sub

    ''' <summary>
    ''' Prepares a new record and clears the replacement rows left from the record shown before.
    ''' </summary>
    Private Sub conTransApproval_R_AfterAdd(ByRef poEntity As Object) Handles conTransApproval.R_AfterAdd
        Dim loEx As New R_Exception
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                             GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                       cServiceName)
        Dim loParam As GSM01020DTO
        _Flag = True
        Try

            bsListReplacement.Clear()

            ' In department mode the sequence is assigned later by
            ' cmbDeptCode_SelectedValueChanged once a department is chosen.
            If _Approval = True Then
                cmbDeptCode.Focus()
                cmbDeptCode.Enabled = True
            Else
                ' Outside department mode the combo is emptied first, so the loParam below carries
                ' Nothing as its department and the service returns the next sequence for the
                ' whole transaction.
                cmbDeptCode.SelectedValue = Nothing
                cmbDeptCode.Enabled = False
                txtUser.Focus()
                loParam = New GSM01020DTO
                With loParam
                    ._CPROPERTY_ID = GCPROPERTY_ID
                    ._cTransactionCode = VAR_TRANSACTION_CODE
                    ._cDeptCode = cmbDeptCode.SelectedValue
                    ._lDeptMode = _Approval
                End With
                If Not poEntity Is Nothing Then
                    With DirectCast(poEntity, GSM01020DTO)
                        ' The next sequence is written into the new entity, so the user starts
                        ' with a proposed position.
                        ._iSequence = lcClient.getMaxSeq(loParam)

                    End With

                End If

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' In Add mode, approval mode "3" disables the minimum-value spinner; R_SetEdit applies the
    ''' same rule in Edit mode.
    ''' </summary>
    Private Sub conTransApproval_R_SetAdd(ByVal plEnable As Boolean) Handles conTransApproval.R_SetAdd

        Select Case Me.conTransApproval.R_Mode

            Case R_Conductor.e_Mode.Add
                If cApprovalMode = "3" Then
                    spinMinValue.Enabled = False
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Runs before save and collects every failed check into loEx, so the user sees all messages at
    ''' once rather than only the first.
    ''' </summary>
    Private Sub conTransApproval_R_Validation(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conTransApproval.R_Validation
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                             GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                       cServiceName)
        Dim loEx As New R_Exception
        Dim loTest As New GSM01020DTO
        Dim msg As String

        Try
            With DirectCast(poEntity, GSM01020DTO)
                ' The department, user, duplicate-user and sequence checks run only for new
                ' records; the replacement check further down runs in both Add and Edit.
                If peMode = R_Conductor.e_Mode.Add Then

                    If _Approval = True Then

                        If String.IsNullOrWhiteSpace(cmbDeptCode.SelectedValue) Then
                            loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS010"))
                        Else

                            loTest._CPROPERTY_ID = GCPROPERTY_ID
                            loTest._cDeptCode = cmbDeptCode.SelectedValue
                            ' A department code that the service cannot describe is rejected with
                            ' PS040.
                            msg = lcClient.getCmbDepartmentDESC(loTest)

                            If msg = String.Empty Or msg Is Nothing And _Approval = True Then
                                loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS040"))
                            End If

                        End If
                    End If

                    If String.IsNullOrWhiteSpace(txtUser.Text) Then
                        loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS012"))
                    End If

                    ' The service reports False when the user is not acceptable for this property,
                    ' department and transaction, giving PS036; note that it reads department and
                    ' user from the entity, not from the combo and text box.
                    If lcClient.cekUserId(New GSM01020DTO With {._CPROPERTY_ID = GCPROPERTY_ID,
                                                                ._cDeptCode = DirectCast(poEntity, GSM01020DTO)._cDeptCode,
                                                                ._cTransactionCode = DirectCast(bsDetail.Current, GSM01020DTO)._cTransactionCode,
                                                                ._cUserId = DirectCast(poEntity, GSM01020DTO)._cUserId}) = False Then
                        loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS036"))
                    End If

                    ' A False reply about the proposed sequence for this department and
                    ' transaction gives PS037.
                    If lcClient.cekSequence(New GSM01020DTO With {._CPROPERTY_ID = GCPROPERTY_ID,
                                                ._cDeptCode = IIf(_Approval = True, IIf(Not DirectCast(poEntity, GSM01020DTO)._cDeptCode Is Nothing, DirectCast(poEntity, GSM01020DTO)._cDeptCode, ""), ""),
                                                ._iSequence = poEntity._iSequence,
                                                ._cTransactionCode = DirectCast(bsDetail.Current, GSM01020DTO)._cTransactionCode}) = False Then
                        loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS037"))
                    End If


                End If

                ' When replacement is checked, at least one replacement row is required, e.g. a
                ' checked box with an empty grid gives PS059.
                If chkReplace.Checked = True Then
                    Dim loTempGrid As List(Of GSM01020UserAppDTO) = bsListReplacement.List.Cast(Of GSM01020UserAppDTO).ToList
                    If loTempGrid.Count = 0 Then
                        loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS059"))
                    End If
                End If

            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            ' Raising the collected errors stops the conductor from going on to save.
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If

    End Sub

    ''' <summary>
    ''' Completes the entity just before R_ServiceSave sends it: key fields from the header, the
    ''' login user and the current time.
    ''' </summary>
    Private Sub conTransApproval_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conTransApproval.R_Saving
        Dim loEx As New R_Exception

        Try
            With CType(poEntity, GSM01020DTO)
                ._CPROPERTY_ID = GCPROPERTY_ID
                ._cTransactionCode = DirectCast(bsDetail.Current, GSM01020DTO)._cTransactionCode
                ._cUserLogin = lcUserId
                ._dDate = DateTime.Now
                'EDIT AWAL
                If ._cDeptCode = Nothing Then
                    ._cDeptCode = ""
                End If
                ._lDeptMode = _Approval
                'EDIT AKHIR

                ._lReplacement = chkReplace.Checked
                ' The replacement rows are copied into the entity, so they are saved together with
                ' the approval record in one call.
                ._oReplacement = bsListReplacement.List.Cast(Of GSM01020UserAppDTO).ToList

            End With

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Saves in the given mode and returns the server's record, trimmed the same way as in
    ''' R_ServiceGetRecord.
    ''' </summary>
    Private Sub conTransApproval_R_ServiceSave(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conTransApproval.R_ServiceSave
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                             GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                       cServiceName)
        Dim loEx As New R_Exception
        Dim loTest As New GSM01020DTO
        Dim loResult As GSM01020DTO

        Try

            loResult = lcClient.Svc_R_Save(DirectCast(poEntity, GSM01020DTO), peMode)

            With loResult
                ._cUserId = ._cUserId.Trim
                If _Approval = True Then
                    ._cDeptCode = ._cDeptCode.Trim
                End If
            End With
            lcClient.Close()

            poEntityResult = loResult
            _Flag = False

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Errors are raised here inside Finally; the final ThrowExceptionIfErrors repeats the
            ' same check.
            If loEx.Haserror = True Then
                loEx.ThrowExceptionIfErrors()
            End If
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
    ''' Edit-mode counterpart of R_SetAdd: approval mode "3" keeps the minimum-value spinner
    ''' disabled.
    ''' </summary>
    Private Sub conTransApproval_R_SetEdit(ByVal plEnable As Boolean) Handles conTransApproval.R_SetEdit
        Select Case Me.conTransApproval.R_Mode
            Case R_Conductor.e_Mode.EDIT
                If cApprovalMode = "3" Then
                    spinMinValue.Enabled = False
                End If
        End Select
    End Sub

    Private Sub conTransApproval_R_ConvertToGridEntity(ByVal poEntity As Object, ByRef poGridEntity As Object) Handles conTransApproval.R_ConvertToGridEntity

        ' Converts the saved GSM01020DTO into the grid's row type GSM01020UserAppDTO, so the
        ' approver grid can show the record without a reload.
        poGridEntity = R_Utility.R_ConvertObjectToObject(Of GSM01020DTO, GSM01020UserAppDTO)(DirectCast(poEntity, GSM01020DTO))

    End Sub
    ''' <summary>
    ''' After a delete, renumbers the users left in the deleted record's department, using the code
    ''' that R_ServiceDelete saved in lcDeletedDept.
    ''' </summary>
    Private Sub conTransApproval_R_AfterDelete() Handles conTransApproval.R_AfterDelete
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                            GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                      cServiceName)
        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM01020DTO)

        ' The filter on lcDeletedDept picks the rows to renumber; when it matches nothing, the Try
        ' does no service call.
        Dim TempList As List(Of GSM01020UserAppDTO) = bsTransApprovalList.List.Cast(Of GSM01020UserAppDTO).Where(Function(x) x._cDeptCode = lcDeletedDept).ToList

        Try
            If TempList.Count > 0 Then
                ' Sequences restart at 1 and follow list order, e.g. three remaining rows get 1, 2
                ' and 3.
                Dim i As Integer = 1
                For Each selectedItem As GSM01020UserAppDTO In TempList

                    loResult.Add(New GSM01020DTO With {
                                 ._iSequence = i,
                                 ._nValue = selectedItem._nValue,
                                 ._cUserLogin = R_FrontEnd.R_GlobalVar.UserId,
                                 ._dDate = DateTime.Now,
                                 ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId,
                                 ._cDeptCode = selectedItem._cDeptCode,
                                 ._cTransactionCode = txtTransCode.Text,
                                 ._cUserId = selectedItem._cUserId,
                                 ._CPROPERTY_ID = GCPROPERTY_ID
                                 })

                    i += 1
                Next
                ' The new sequences are sent in one call, and then the current row is fetched
                ' again so the form shows the server's values.
                lcClient.saveApprovalSequence(loResult)

                conTransApproval.R_GetEntity(bsTransApprovalList.Current)

            End If
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)

        End Try

        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' Fills the header keys into the entity and remembers its department before the delete,
    ''' because R_AfterDelete needs it once the record is gone.
    ''' </summary>
    Private Sub conTransApproval_R_ServiceDelete(ByVal poEntity As Object) Handles conTransApproval.R_ServiceDelete
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                            GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                      cServiceName)
        Dim loEx As New R_Exception

        Try
            With DirectCast(poEntity, GSM01020DTO)
                ._CPROPERTY_ID = GCPROPERTY_ID
                ._cTransactionCode = DirectCast(bsDetail.Current, GSM01020DTO)._cTransactionCode
                lcDeletedDept = ._cDeptCode
            End With

            lcClient.Svc_R_Delete(DirectCast(poEntity, GSM01020DTO))
            lcClient.Close()
            _Flag = False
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

    Private Sub popUpChangeUserSeq_R_Access_PopUp_Form(ByRef pcPopUpAccess As String) Handles popUpChangeUserSeq.R_Access_PopUp_Form
        ' Passes this fixed access string to the popup form.
        pcPopUpAccess = "A,U,D,P,V"
    End Sub

    ''' <summary>
    ''' Cancel leaves the grid untouched. OK reloads the approver list and applies the same layout
    ''' and grouping as init, since the popup may have changed user sequences.
    ''' </summary>
    Private Sub popUpChangeUserSeq_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles popUpChangeUserSeq.R_After_Open_Form
        Dim loEx As New R_Exception
        Try
            If poPopUpResult = Windows.Forms.DialogResult.Cancel Then

            ElseIf poPopUpResult = Windows.Forms.DialogResult.OK Then

                gvTransApprove.R_RefreshGrid(New GSM01020DTO With {._cCompanyId = lcCompId,
                                             ._CPROPERTY_ID = GCPROPERTY_ID,
                                             ._cTransactionCode = VAR_TRANSACTION_CODE})

                If _Approval Then
                    gvTransApprove.MasterTemplate.EnableFiltering = False
                    gvTransApprove.TableElement.CellSpacing = -1
                    gvTransApprove.TableElement.TableHeaderHeight = 35                'set ketinggian header
                    gvTransApprove.TableElement.GroupHeaderHeight = 30            ' set ketinggian group 
                    gvTransApprove.TableElement.RowHeight = 25                    ' set ketinggian row
                    GroupBy()
                    gvTransApprove.MasterTemplate.CollapseAllGroups()
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Stamps each approver row with property, transaction code, approval mode, department flag and
    ''' company, then hands the list to a new GSM01000ChangeUserSequence form.
    ''' </summary>
    Private Sub popUpChangeUserSeq_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles popUpChangeUserSeq.R_Before_Open_Form
        ' DirectCast does not copy, so the rows changed below are the same objects the grid's
        ' binding source holds.
        Dim lcResults As List(Of GSM01020UserAppDTO) = DirectCast(bsTransApprovalList.List, List(Of GSM01020UserAppDTO))
        popUpChangeUserSeq.R_Title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_ChangeUserSequence")
        For Each lcResult As GSM01020UserAppDTO In lcResults
            lcResult._CPROPERTY_ID = GCPROPERTY_ID
            lcResult._cTransCode = VAR_TRANSACTION_CODE
            lcResult._cApprovalMode = cApprovalMode
            lcResult._lApprovalDept = _Approval
            lcResult._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
        Next

        poParameter = lcResults
        poTargetForm = New GSM01000ChangeUserSequence
    End Sub

#Region "Dept"

    ''' <summary>
    ''' Set by R_BeforeCancel; the combo and checkbox handlers each skip their work once and reset
    ''' it, and R_Display in Normal mode also clears it.
    ''' </summary>
    Public cancelFlag As Boolean = False
    ''' <summary>
    ''' Empty until R_Init_From_Master fills it from the caller.
    ''' </summary>
    Dim GCPROPERTY_ID As String = ""

    ''' <summary>
    ''' In department mode, picking a department during add or edit fetches the next sequence for
    ''' that department and resets the record's user fields.
    ''' </summary>
    Private Sub cmbDeptCode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDeptCode.SelectedValueChanged
        Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                            GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                      cServiceName)
        Dim loParam As New GSM01020DTO

        If _Approval = True Then
            If Me.conTransApproval.R_Mode = R_Conductor.e_Mode.Add Or Me.conTransApproval.R_Mode = R_Conductor.e_Mode.EDIT Then
                If cmbDeptCode.SelectedValue IsNot Nothing Then
                    ' During a cancel the change is ignored once and the flag is cleared.
                    If cancelFlag = False Then

                        Dim loResult As New GSM01020DTO
                        With loResult
                            ._CPROPERTY_ID = GCPROPERTY_ID
                            ._cTransactionCode = VAR_TRANSACTION_CODE
                            ._cDeptCode = cmbDeptCode.SelectedValue
                            ._lDeptMode = _Approval
                        End With
                        If Not bsTransApproval.Current Is Nothing Then
                            With DirectCast(bsTransApproval.Current, GSM01020DTO)
                                ' The sequence is looked up for the newly chosen department. The
                                ' user and name are cleared, since a user picked under another
                                ' department may not apply. Replacement is unchecked and locked
                                ' until a user is chosen again.
                                ._iSequence = lcClient.getMaxSeq(loResult)
                                ._cDeptCode = cmbDeptCode.SelectedValue
                                ._cUserId = ""
                                ._cUserName = ""
                                ._CPROPERTY_ID = GCPROPERTY_ID
                                chkReplace.Checked = False
                                chkReplace.Enabled = chkReplace.Checked
                                gvReplacement.Enabled = chkReplace.Checked
                            End With

                        End If
                    Else
                        cancelFlag = False
                    End If

                End If

            End If
        End If

        ' Runs on every change, so the bound controls show any values written straight into the
        ' DTO above.
        bsTransApproval.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' In add or edit mode, toggling replacement discards the replacement rows and enables the grid
    ''' only when checked; during a cancel the toggle is ignored once and the flag cleared.
    ''' </summary>
    Private Sub chkReplace_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplace.CheckStateChanged
        Dim lrResult As R_Conductor.e_Mode = conTransApproval.R_Mode
        Dim loEr As New R_Exception
        Try
            If lrResult = R_Conductor.e_Mode.Add Or lrResult = R_Conductor.e_Mode.EDIT Then
                If cancelFlag = False Then
                    bsListReplacement.Clear()
                    gvReplacement.Enabled = chkReplace.Checked
                Else
                    cancelFlag = False
                End If
            End If
        Catch ex As Exception
            loEr.Add(ex)
        End Try
        If loEr.Haserror Then
            ' Errors are shown in place rather than raised, as this runs from a control event.
            R_DisplayException(loEr)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' In add and edit modes, the main Save and Cancel buttons follow the replacement conductor's
    ''' plEnable flag.
    ''' </summary>
    Private Sub conTransReplacement_R_SetOther(ByVal plEnable As Boolean) Handles conTransReplacement.R_SetOther
        Select Case conTransApproval.R_Mode
            Case R_Conductor.e_Mode.Add, R_Conductor.e_Mode.EDIT
                btnSave.Enabled = plEnable
                btnCancel.Enabled = plEnable
        End Select
    End Sub

    ''' <summary>
    ''' Before a replacement row is kept, the date values are stored again as strings in the
    ''' YYYYMMDD format; the list load does the reverse with setDateTimeFromString.
    ''' </summary>
    Private Sub gvReplacement_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvReplacement.R_Saving
        With CType(poEntity, GSM01020UserAppDTO)
            ._cStartDate = setStringFromDateTime(._dStartDate, DateTimeFormat.YYYYMMDD)
            ._cEndDate = setStringFromDateTime(._dEndDate, DateTimeFormat.YYYYMMDD)
            ._CPROPERTY_ID = GCPROPERTY_ID
        End With
    End Sub

    ''' <summary>
    ''' Loads the replacement users of one approver; poEntity is the approval record passed by
    ''' R_Display.
    ''' </summary>
    Private Sub gvReplacement_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvReplacement.R_ServiceGetListRecord
        Dim lcClient As GSM01020StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020StreamingService, _
                                                                              GSM01020StreamingServiceClient)(e_ServiceClientType.StreamingService, _
                                                                                                        cServiceNameStream)
        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM01020UserAppDTO)

        Try
            R_Common.R_Utility.R_SetStreamingContext("cPropertyId", GCPROPERTY_ID)
            R_Common.R_Utility.R_SetStreamingContext("cTransactionCode", VAR_TRANSACTION_CODE)
            ' The department and user come from the record by late binding and, like property and
            ' transaction code, travel as streaming context because getReplacementList takes no
            ' arguments.
            R_Common.R_Utility.R_SetStreamingContext("cDeptCode", poEntity._cDeptCode)
            R_Common.R_Utility.R_SetStreamingContext("cUserId", poEntity._cUserId)

            Dim StreamRead As IEnumerable(Of Byte())

            Dim client As ServiceModel.Channels.Message = lcClient.getReplacementList()

            StreamRead = R_StreamUtility(Of Byte()).ReadFromMessage(client)

            Dim loResultReceive As List(Of GSM01020UserAppDTOnon) = R_Utility.R_CombineData(Of GSM01020UserAppDTOnon)(StreamRead)

            For Each item In loResultReceive

                If Not item Is Nothing Then
                    ' Each row keeps the dates both as the service's strings and as DateTime
                    ' values for the grid's date cells.
                    loResult.Add(New GSM01020UserAppDTO With {
                                 ._cCompanyId = item.cCompanyId,
                                 ._cTransCode = item.cTransCode,
                                 ._cDeptCode = item.cDeptCode,
                                 ._cUserId = item.cUserId,
                                 ._cUserReplacement = item.cUserReplacement,
                                 ._cUserName = item.cUserName,
                                  ._lTemporary = item.lTemporary,
                                  ._cStartDate = item.cStartDate,
                                  ._cEndDate = item.cEndDate,
                                  ._dStartDate = setDateTimeFromString(item.cStartDate),
                                                                   ._dEndDate = setDateTimeFromString(item.cEndDate),
                                  ._cCreateBy = item.cCreateBy,
                                    ._dCreateDate = item.dCreateDate
                                 })
                Else
                    ' As in the approver list, reading stops at the first Nothing entry.
                    Exit For
                End If

            Next


            poListEntityResult = loResult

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

    Private Sub gvReplacement_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvReplacement.R_ServiceGetRecord

        ' Replacement rows have no server fetch of their own; the row itself is returned, and it
        ' reaches the server through _oReplacement on the parent save.
        poEntityResult = poEntity

    End Sub

    Private Sub gvReplacement_R_SetAddGridColumn(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, poGridColumnCollection As Telerik.WinControls.UI.GridViewColumnCollection) Handles gvReplacement.R_SetAddGridColumn
        ' Start and end dates are editable only for temporary replacements; the edit handler and
        ' CellValueChanged apply the same rule.
        poGridCellCollection("_dStartDate").ReadOnly = Not poGridCellCollection("_lTemporary").Value
        poGridCellCollection("_dEndDate").ReadOnly = Not poGridCellCollection("_lTemporary").Value
    End Sub

    Private Sub gvReplacement_R_SetEditGridColumn(poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, poGridColumnCollection As Telerik.WinControls.UI.GridViewColumnCollection) Handles gvReplacement.R_SetEditGridColumn
        poGridCellCollection("_dStartDate").ReadOnly = Not poGridCellCollection("_lTemporary").Value
        poGridCellCollection("_dEndDate").ReadOnly = Not poGridCellCollection("_lTemporary").Value
    End Sub

    ''' <summary>
    ''' Checks a replacement row before it is kept; every failure is added to loEx and raised, so
    ''' the grid keeps the row in edit.
    ''' </summary>
    Private Sub gvReplacement_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvReplacement.R_Validation

        Dim loEx As New R_Exception
        Dim loParam As List(Of GSM01020UserAppDTO) = bsListReplacement.List.Cast(Of GSM01020UserAppDTO).ToList
        Dim ln As Integer
        Try
            If peGridMode = R_eGridMode.Add Then
                If String.IsNullOrWhiteSpace(poGridCellCollection("_cUserReplacement").Value) Then
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS058"))
                Else
                    ' A new row whose trimmed user id matches an existing row gives PS057. Exit
                    ' Try then skips the date checks, so only that message shows.
                    If Not loParam.Count = 0 Then
                        ln = (From A In loParam
                                 Where A._cUserReplacement.Trim = poGridCellCollection("_cUserReplacement").Value.ToString.Trim).Count
                        If ln > 0 Then
                            loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS057"))
                            Exit Try
                        End If
                    End If
                End If
            End If
            ' Temporary replacements need both dates, PS054 and PS055, and the start may not be
            ' later than the end, PS056; equal dates pass.
            If poGridCellCollection("_lTemporary").Value = True Then
                'Start Date
                If String.IsNullOrWhiteSpace(poGridCellCollection("_dStartDate").Value) Then
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS054"))
                End If
                'End Date
                If String.IsNullOrWhiteSpace(poGridCellCollection("_dEndDate").Value) Then
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS055"))
                End If
                If Not String.IsNullOrWhiteSpace(poGridCellCollection("_dStartDate").Value) And _
                    Not String.IsNullOrWhiteSpace(poGridCellCollection("_dEndDate").Value) Then
                    ' The two cell values are Object, so the comparison is made by late binding at
                    ' run time.
                    If poGridCellCollection("_dStartDate").Value > poGridCellCollection("_dEndDate").Value Then
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS056"))
                    End If
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If
    End Sub

    Private Sub gvReplacement_CellValueChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles gvReplacement.CellValueChanged
        ' Skipped when the grid has no data, as there is no current row then; otherwise toggling
        ' the temporary box updates the read-only state of the date cells at once.
        If Not gvReplacement.R_GridMode = R_eGridMode.NoData Then
            If gvReplacement.CurrentColumn.Name = "_lTemporary" Then
                gvReplacement.CurrentRow.Cells("_dStartDate").ReadOnly = Not gvReplacement.CurrentRow.Cells("_lTemporary").Value
                gvReplacement.CurrentRow.Cells("_dEndDate").ReadOnly = Not gvReplacement.CurrentRow.Cells("_lTemporary").Value

            End If
        End If
    End Sub

    Private Sub gvReplacement_R_CheckBoxValueChanged(plCheckState As Boolean, poColumn As Object) Handles gvReplacement.R_CheckBoxValueChanged
        ' Unchecking temporary clears both dates, so a permanent replacement keeps no dates.
        If plCheckState = False Then
            gvReplacement.CurrentRow.Cells("_dStartDate").Value = Nothing
            gvReplacement.CurrentRow.Cells("_dEndDate").Value = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Sets up the GSL00300 lookup for a replacement user with the department, mode and current
    ''' approver in _cUserId; luvUser sends an empty _cUserId instead.
    ''' </summary>
    Private Sub gvReplacement_R_Before_Open_LookUpForm(sender As Object, e As Telerik.WinControls.UI.EditorRequiredEventArgs, ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles gvReplacement.R_Before_Open_LookUpForm
        Dim loParam As New GSM01020DTO
        ' sender is typed Object, so the editor's column title is set by late binding.
        sender.activeeditor.ownerelement.columninfo.r_title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_lookUpUser")
        With loParam
            ._CPROPERTY_ID = GCPROPERTY_ID
            ._cDeptCode = cmbDeptCode.SelectedValue
            ._lDeptMode = _Approval
            ._cUserId = txtUser.Text
        End With
        poParameter = loParam
        poTargetForm = New GSL00300
    End Sub

    Private Sub gvReplacement_R_Return_LookUp(sender As Object, e As Telerik.WinControls.UI.EditorRequiredEventArgs, poReturnObject As Object) Handles gvReplacement.R_Return_LookUp
        ' Copies the chosen user's id and name from the lookup result into the current replacement
        ' row.
        gvReplacement.CurrentRow.Cells("_cUserReplacement").Value = poReturnObject.cUserId
        gvReplacement.CurrentRow.Cells("_cUserName").Value = poReturnObject.cUserName

    End Sub

#Region "UserID"

    ''' <summary>
    ''' Sets up the GSL00300 lookup for the approver itself, filtered by property and, in department
    ''' mode, by the chosen department.
    ''' </summary>
    Private Sub luvUser_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles luvUser.R_Before_Open_Form
        Dim loParam As New GSM01020DTO
        With loParam
            ._CPROPERTY_ID = GCPROPERTY_ID
            ._cDeptCode = cmbDeptCode.SelectedValue
            ._lDeptMode = _Approval
            ._cUserId = ""
        End With
        poParameter = loParam
        poTargetForm = New GSL00300
    End Sub

    Private Sub luvUser_R_Return_LookUp(ByVal poReturnObject As Object) Handles luvUser.R_Return_LookUp
        errProvid.SetError(txtUserName, "")
        With DirectCast(bsTransApproval.Current, GSM01020DTO)
            ' Picking a different user than before discards the replacement rows, since they
            ' belonged to the previous approver.
            If ._cUserId.Trim <> poReturnObject.cUserId.Trim Then
                bsListReplacement.Clear()
            End If
            ._cUserId = poReturnObject.cUserId
            ._cUserName = poReturnObject.cUserName
            ' A user is now chosen, so replacement can be switched on.
            chkReplace.Enabled = True
        End With

        bsTransApproval.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' In add and edit modes, checks a typed user id when the box loses focus and fills or clears
    ''' the user fields to match.
    ''' </summary>
    Private Sub txtUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.LostFocus
        If Me.conTransApproval.R_Mode = R_Conductor.e_Mode.Add Or Me.conTransApproval.R_Mode = R_Conductor.e_Mode.EDIT Then
            Dim loEx As New R_Exception()
            Dim lcClient As GSM01020ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01020Service, _
                                                                            GSM01020ServiceClient)(e_ServiceClientType.BusinessEntity, _
                                                                                                      cServiceName)
            Dim loParam = DirectCast(bsTransApproval.Current, GSM01020DTO)


            Try
                ' An empty box clears user id and name and locks replacement off.
                If String.IsNullOrWhiteSpace(txtUser.Text) Then

                    With loParam
                        ._cUserId = ""
                        ._cUserName = ""
                        chkReplace.Checked = False
                        chkReplace.Enabled = chkReplace.Checked
                        gvReplacement.Enabled = chkReplace.Checked
                    End With

                    errProvid.SetError(txtUserName, "")
                Else
                    Dim loParamUser As New GSM01020DTO
                    Dim loUser As New GSM01020UserAppDTO
                    With loParamUser
                        ._CPROPERTY_ID = GCPROPERTY_ID
                        ._cDeptCode = cmbDeptCode.SelectedValue
                        ._lDeptMode = _Approval
                        ._cUserId = ""
                        ._cSelectedUser = txtUser.Text
                    End With

                    ' The typed text is sent as _cSelectedUser; a Nothing reply means no matching
                    ' user for this property and department.
                    loUser = lcClient.GSL00300DESC(loParamUser)

                    If Not loUser Is Nothing Then

                        With loParam
                            ' Replacement rows are cleared only when an existing, different user
                            ' is replaced.
                            If Not String.IsNullOrWhiteSpace(._cUserId) Then
                                If Not ._cUserId.Trim = loUser._cUserId.Trim Then
                                    bsListReplacement.Clear()
                                End If
                            End If
                            ._cUserId = loUser._cUserId
                            ._cUserName = loUser._cUserName
                            chkReplace.Enabled = True
                        End With

                        errProvid.SetError(txtUserName, "")
                    Else

                        With loParam
                            ' An unknown id is kept as typed with a blank name, replacement is
                            ' locked off and PS053 appears beside the name box; R_Validation then
                            ' rejects it on save through cekUserId.
                            ._cUserId = txtUser.Text
                            ._cUserName = ""
                            chkReplace.Checked = False
                            chkReplace.Enabled = chkReplace.Checked
                            gvReplacement.Enabled = chkReplace.Checked
                        End With
                        errProvid.SetError(txtUserName, R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS053").ToString())
                    End If

                End If
                ' Refreshes the bound controls after the direct DTO changes above.
                bsTransApproval.ResetBindings(False)
            Catch ex As Exception
                loEx.Add(ex)
            End Try

            If loEx.Haserror Then
                R_DisplayException(loEx)
            End If
        End If


    End Sub

#End Region

#End Region

End Class
