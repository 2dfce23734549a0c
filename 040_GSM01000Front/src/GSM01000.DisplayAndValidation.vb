' Code-behind for the GSM01000 form that answers its conductor's events: showing a record,
' fetching one from the service, preparing an edit and validating before save. R_ServiceGetRecord
' loads the record's DTO for the selected property and transaction code. R_Display maps that DTO
' onto the sequence spinners and sets which controls are enabled for the current mode.
' R_BeforeEdit copies the record's original numbering and approval values into lOld/cOld/iOld
' fields, and R_Validation compares the edited DTO against them. Because of that comparison,
' BeforeEdit must run before Validation. lFlagChangeNumbering and lFlagChangeApproval are cleared
' on each NormalMode display and set again during validation.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
Imports System.ServiceModel
Imports GSM01000FrontResources
Imports BIMASAKTI_LookUp

Partial Public Class GSM01000
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Every failure is gathered into loEx and rethrown once after the Try, so one bad step skips
    ''' the remaining control updates instead of leaving a half-handled exception.
    ''' </summary>
    Private Sub conGSM01000_R_Display(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conGSM01000.R_Display
        Dim loEx As New R_Exception

        Try
            ' Browsing a saved record: the change flags are cleared so that the next validation
            ' starts from a clean state.
            If peMode = R_FrontEnd.R_Conductor.e_Mode.NormalMode Then
                lFlagChangeNumbering = False
                lFlagChangeApproval = False
                goCurrent = DirectCast(poEntity, GSM01000ServiceRef.GSM01000DTO)

                If poEntity IsNot Nothing Then
                    Dim loClient As GSM01000ServiceRef.GSM01000ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01000ServiceRef.IGSM01000Service, GSM01000ServiceRef.GSM01000ServiceClient)(e_ServiceClientType.RegularService, cServiceName)
                    ' The Generate button is hidden whenever the service reports that numbering
                    ' for the selected property is already used in a transaction.
                    btnGenerate.Visible = Not loClient.NumberingHasUsedInTransaction(cmbProperty.SelectedValue)
                    loClient.Close()

                    With DirectCast(poEntity, GSM01000ServiceRef.GSM01000DTO)
                        ' Each spinSeqN shows which slot (1 to 4) holds the code "0N", or 0 if no
                        ' slot does. Example: slots "03","01","04","02" give spinSeq1=2,
                        ' spinSeq2=4, spinSeq3=1 and spinSeq4=3.
                        spinSeq1.Value = IIf(._cSequence01 = "01", 1, IIf(._cSequence02 = "01", 2, IIf(._cSequence03 = "01", 3, IIf(._cSequence04 = "01", 4, 0))))
                        spinSeq2.Value = IIf(._cSequence01 = "02", 1, IIf(._cSequence02 = "02", 2, IIf(._cSequence03 = "02", 3, IIf(._cSequence04 = "02", 4, 0))))
                        spinSeq3.Value = IIf(._cSequence01 = "03", 1, IIf(._cSequence02 = "03", 2, IIf(._cSequence03 = "03", 3, IIf(._cSequence04 = "03", 4, 0))))
                        spinSeq4.Value = IIf(._cSequence01 = "04", 1, IIf(._cSequence02 = "04", 2, IIf(._cSequence03 = "04", 3, IIf(._cSequence04 = "04", 4, 0))))

                        btnNumbering.Enabled = IIf(._lIncrementFlag, True, False)
                        ' Approval settings can be edited only when approval is on and no third
                        ' party is used.
                        btnApproval.Enabled = IIf(._lApprovalFlag And Not ._lUseThirdParty, True, False)

                        ' Because of the ElseIf, the approval-mode selection is cleared only when
                        ' a period mode is present.
                        If String.IsNullOrEmpty(._cPeriodMode) Then
                            cmbPeriodMode.SelectedIndex = -1
                        ElseIf String.IsNullOrEmpty(._cApprovalMode) Then
                            cmbApprovalMode.SelectedIndex = -1
                        End If
                    End With
                End If

                ' The minimum length is 0 while browsing, so a stored length of 0 can be shown.
                ' Edit mode raises it to 2, matching the default that R_BeforeEdit applies.
                spinLength.Minimum = 0
            ElseIf peMode = R_FrontEnd.R_Conductor.e_Mode.EditMode Then
                ' In edit mode every numbering field follows the Incremental checkbox. The finer
                ' rules below apply only when that checkbox is on.
                cmbByDept.Enabled = cbIncremental.Checked
                cbShowTransCode.Enabled = cbIncremental.Checked
                cmbPeriodMode.Enabled = cbIncremental.Checked
                spinLength.Enabled = cbIncremental.Checked
                cmbDelLength.Enabled = cbIncremental.Checked
                spinSeq4.Enabled = cbIncremental.Checked
                txtPrefix.Enabled = cbIncremental.Checked
                txtSuffix.Enabled = cbIncremental.Checked

                If cbIncremental.Checked Then
                    ' cmbByDept's selected value is used as a Boolean, so the department delimiter
                    ' and its sequence slot open only when by-department numbering is chosen.
                    cmbDelDept.Enabled = cmbByDept.SelectedValue
                    spinSeq1.Enabled = cmbByDept.SelectedValue

                    ' The period delimiter and sequence slot 3 are usable only after a period mode
                    ' is selected.
                    If cmbPeriodMode.SelectedValue IsNot Nothing Then
                        cmbDelPeriod.Enabled = True
                        spinSeq3.Enabled = True
                    Else
                        cmbDelPeriod.Enabled = False
                        spinSeq3.Enabled = False
                    End If

                    cmbDelTransCode.Enabled = cbShowTransCode.Checked
                    spinSeq2.Enabled = cbShowTransCode.Checked

                    If Not String.IsNullOrEmpty(txtPrefix.Text) Then
                        cmbDelPrefix.Enabled = True
                    Else
                        cmbDelPrefix.Enabled = False
                    End If
                End If

                ' When a third party handles approval, the local approval mode and department
                ' choice are locked.
                gbApproval.Enabled = cbEnableApproval.Checked
                If cbEnableApproval.Checked Then
                    cmbApprovalMode.Enabled = Not cbUseThird.Checked
                    cmbByDept1.Enabled = Not cbUseThird.Checked
                End If

                spinLength.Minimum = 2
            End If

            ' The conductor's current mode is checked here, not peMode, so this runs during both
            ' add and edit.
            If conGSM01000.R_Mode = R_FrontEnd.R_Conductor.e_Mode.AddMode Or conGSM01000.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EditMode Then
                If cbUseThird.Checked Then
                    txtUrl.Enabled = True
                    txtAPI.Enabled = True
                Else
                    txtUrl.Enabled = False
                    txtUrl.Text = ""
                    txtAPI.Enabled = False
                    txtAPI.Text = ""

                    ' Blanking the bound current record as well as the text boxes stops stale
                    ' third-party URLs from being saved once third party is turned off.
                    bsGSM01000.Current._CTHIRD_PARTY_VIEW_URL = ""
                    bsGSM01000.Current._CTHIRD_PARTY_API_URL = ""
                End If
            End If

            ' When peMode is -1 or NormalMode and a record is present, a blank delimiter shows as
            ' the first item of its combo rather than as no selection.
            If (peMode = -1 Or peMode = R_FrontEnd.R_Conductor.e_Mode.NormalMode) AndAlso poEntity IsNot Nothing Then
                With DirectCast(poEntity, GSM01000ServiceRef.GSM01000DTO)

                    If String.IsNullOrWhiteSpace(._cDeptDelim) Then
                        cmbDelDept.SelectedIndex = 0
                    End If

                    If String.IsNullOrWhiteSpace(._cTransDelim) Then
                        cmbDelTransCode.SelectedIndex = 0
                    End If

                    If String.IsNullOrWhiteSpace(._cPeriodDelim) Then
                        cmbDelPeriod.SelectedIndex = 0
                    End If

                    If String.IsNullOrWhiteSpace(._cNumberDelim) Then
                        cmbDelLength.SelectedIndex = 0
                    End If

                    If String.IsNullOrWhiteSpace(._cPrefixDelim) Then
                        cmbDelPrefix.SelectedIndex = 0
                    End If

                End With
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Rethrows any collected errors to the conductor after all control updates have been
        ' attempted.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The key comes from the selected property and from the transaction code of the incoming row,
    ''' which is a streaming-service TransProfile DTO rather than the record DTO returned.
    ''' </summary>
    Private Sub conGSM01000_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conGSM01000.R_ServiceGetRecord
        Dim ServiceGetProfile As GSM01000ServiceRef.GSM01000DTO
        Dim loClient As GSM01000ServiceRef.GSM01000ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01000ServiceRef.IGSM01000Service, GSM01000ServiceRef.GSM01000ServiceClient)(e_ServiceClientType.RegularService, cServiceName)
        Dim loEx As New R_Exception
        Dim lcParam As GSM01000ServiceRef.GSM01000DTO

        Try
            With loClient
                lcParam = New GSM01000ServiceRef.GSM01000DTO()
                lcParam._CPROPERTY_ID = cmbProperty.SelectedValue
                lcParam._cTransactionCode = (DirectCast(poEntity, GSM01000StreamingServiceRef.GSM01000TransProfileDTO))._cTransactionCode

                ServiceGetProfile = .Svc_R_GetRecord(lcParam)

                ' The fetched record is also kept in _tempRecord, including when the service
                ' returns Nothing.
                _tempRecord = ServiceGetProfile

                If ServiceGetProfile IsNot Nothing Then
                    ' A non-blank approval mode is trimmed so it can match the combo's values. A
                    ' blank one clears the combo selection.
                    If Not String.IsNullOrWhiteSpace(ServiceGetProfile._cApprovalMode) Then
                        ServiceGetProfile._cApprovalMode = ServiceGetProfile._cApprovalMode.Trim()
                    Else
                        cmbApprovalMode.SelectedIndex = -1
                    End If
                End If

            End With

            loClient.Close()
            ' poEntityResult is set only on success. On any exception it keeps its incoming value
            ' and the collected error is thrown instead.
            poEntityResult = ServiceGetProfile

        Catch ex As FaultException(Of R_ServiceExceptions)
            ' Service-side faults carry a list of errors, and all of them are copied into loEx.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch fa As FaultException
            loEx.Add(fa)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closes the client on every path, including after errors, unless it was already
            ' closed above.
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
    ''' Snapshots the values that R_Validation compares to decide whether numbering or approval
    ''' settings changed.
    ''' </summary>
    Private Sub conGSM01000_R_BeforeEdit(poEntity As Object, ByRef plCancel As Boolean) Handles conGSM01000.R_BeforeEdit
        With DirectCast(poEntity, GSM01000ServiceRef.GSM01000DTO)
            cbIncremental.Focus()
            lOldEnableIncrement = ._lIncrementFlag
            lOldByDepartmentIncremental = ._lDeptMode
            lOldTransactionMode = ._lTransactionMode
            cOldPeriodMode = ._cPeriodMode
            iOldNumberLength = ._iNumberLength
            cOldPrefix = ._cPrefix
            cOldSuffix = ._cSuffix
            lOldEnableApproval = ._lApprovalFlag
            lOldByDepartmentApproval = ._lApprovalDept
            cOldApprovalMode = ._cApprovalMode
            lOldThirdParty = ._lUseThirdParty
            iFlag = True

            ' A stored length of 0 is replaced with 2, the minimum the length spinner allows in
            ' edit mode.
            If ._iNumberLength = 0 Then
                ._iNumberLength = 2
            End If

        End With
    End Sub

    ''' <summary>
    ''' On any collected error the save is cancelled and the errors are thrown, so the conductor
    ''' does not go on.
    ''' </summary>
    Private Sub conGSM01000_R_Validation(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conGSM01000.R_Validation
        Dim loEx As New R_Exception

        Dim lcIncrement As GSM01000ServiceRef.GSM01000DTO
        Dim loClient As GSM01000ServiceRef.GSM01000ServiceClient
        Dim zconvert As Integer
        Dim sequence As New ArrayList

        lcIncrement = DirectCast(poEntity, GSM01000ServiceRef.GSM01000DTO)
        ' The client is opened up front but is only called when numbering changed. The Finally
        ' block closes it on every path, including the Exit Sub returns.
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01000ServiceRef.IGSM01000Service, GSM01000ServiceRef.GSM01000ServiceClient)(e_ServiceClientType.RegularService, cServiceName)

        Try
            ' Nothing is checked in NormalMode. Add and edit both compare against the BeforeEdit
            ' snapshot.
            If peMode <> R_FrontEnd.R_Conductor.e_Mode.NormalMode Then

                If lOldEnableIncrement <> lcIncrement._lIncrementFlag Or lOldByDepartmentIncremental <> lcIncrement._lDeptMode Or lOldTransactionMode <> lcIncrement._lTransactionMode Or cOldPeriodMode <> lcIncrement._cPeriodMode Or iOldNumberLength <> lcIncrement._iNumberLength Or cOldPrefix <> lcIncrement._cPrefix Or cOldSuffix <> lcIncrement._cSuffix Then
                    lFlagChangeNumbering = True
                End If

                ' A third-party change counts only when it is switched on (old False, new
                ' different). Switching it off does not set the approval flag by itself.
                If lOldEnableApproval <> lcIncrement._lApprovalFlag Or lOldByDepartmentApproval <> lcIncrement._lApprovalDept Or (Not lOldThirdParty And lOldThirdParty <> lcIncrement._lUseThirdParty) Or cOldApprovalMode <> lcIncrement._cApprovalMode Then
                    lFlagChangeApproval = True
                End If

                Dim loMSGBOX As DialogResult
                ' When cekNumbering returns False, the user is asked to confirm. Cancel resets the
                ' flags that were set and cancels the save before any field checks.
                If lFlagChangeNumbering And lFlagChangeApproval Then
                    With loClient
                        Dim lcParam As GSM01000ServiceRef.GSM01000DTO = New GSM01000ServiceRef.GSM01000DTO
                        lcParam._CPROPERTY_ID = cmbProperty.SelectedValue
                        lcParam._cTransactionCode = lcIncrement._cTransactionCode

                        If Not .cekNumbering(lcParam) Then
                            loMSGBOX = MessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS017"), "Message", MessageBoxButtons.OKCancel)

                            If loMSGBOX = DialogResult.Cancel Then
                                lFlagChangeNumbering = False
                                lFlagChangeApproval = False
                                plCancel = True
                                Exit Sub
                            End If
                        End If
                    End With
                ElseIf lFlagChangeNumbering Then
                    With loClient
                        Dim lcParam As GSM01000ServiceRef.GSM01000DTO = New GSM01000ServiceRef.GSM01000DTO
                        lcParam._CPROPERTY_ID = cmbProperty.SelectedValue
                        lcParam._cTransactionCode = lcIncrement._cTransactionCode

                        If Not .cekNumbering(lcParam) Then
                            loMSGBOX = MessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS015"), "Message", MessageBoxButtons.OKCancel)

                            If loMSGBOX = DialogResult.Cancel Then
                                lFlagChangeNumbering = False
                                plCancel = True
                                Exit Sub
                            End If
                        End If
                    End With
                ElseIf lFlagChangeApproval Then
                    ' An approval-only change always asks for confirmation, without any service
                    ' check.
                    loMSGBOX = MessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS016"), "Message", MessageBoxButtons.OKCancel)

                    If loMSGBOX = DialogResult.Cancel Then
                        lFlagChangeApproval = False
                        plCancel = True
                        Exit Sub
                    End If
                End If

                With DirectCast(poEntity, GSM01000ServiceRef.GSM01000DTO)

                    'start validation numbering tab
                    If cbIncremental.Checked Then
                        ' Sequence slots 1 and 2 are required only when their parts are active (by
                        ' department, or show transaction code). Slots 3 and 4 are required
                        ' whenever incremental numbering is on.
                        If spinSeq1.Value = 0 And cbIncremental.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On And cmbByDept.SelectedValue Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001")) 'must be number 1 or more
                        End If

                        If spinSeq2.Value = 0 And cbShowTransCode.Checked Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002")) 'must be number 1 or more
                        End If

                        If spinSeq3.Value = 0 And cbIncremental.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003")) 'must be number 1 or more
                        End If

                        If spinSeq4.Value = 0 And cbIncremental.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004")) 'must be number 1 or more
                        End If

                        ' Only the non-zero sequence positions are collected for the continuity
                        ' check.
                        If Not spinSeq1.Value = 0 Then
                            sequence.Add(spinSeq1.Value)
                        End If

                        If Not spinSeq2.Value = 0 Then
                            sequence.Add(spinSeq2.Value)
                        End If

                        If Not spinSeq3.Value = 0 Then
                            sequence.Add(spinSeq3.Value)
                        End If

                        If Not spinSeq4.Value = 0 Then
                            sequence.Add(spinSeq4.Value)
                        End If

                        ' Continuity holds when count minus (max minus min) equals 1. Example:
                        ' {1,2,3,4} gives 4-3=1 and passes, while {1,3,4} gives 3-3=0 and fails
                        ' with PS013.
                        If Not spinSeq3.Value = 0 And Not spinSeq4.Value = 0 Then
                            sequence.Sort()
                            zconvert = sequence.Count
                            zconvert -= sequence(zconvert - 1) - sequence(0)
                        Else
                            ' If slot 3 or slot 4 is zero, the continuity check is skipped by
                            ' forcing zconvert to 1.
                            zconvert = 1
                        End If

                        ' And binds tighter than Or, so each line reads as "these two positions
                        ' are equal and non-zero". Any such pair reports a duplicate.
                        If spinSeq1.Value = spinSeq2.Value And Not spinSeq1.Value = 0 Or
                        spinSeq1.Value = spinSeq3.Value And Not spinSeq1.Value = 0 Or
                        spinSeq1.Value = spinSeq4.Value And Not spinSeq1.Value = 0 Or
                        spinSeq2.Value = spinSeq3.Value And Not spinSeq2.Value = 0 Or
                        spinSeq2.Value = spinSeq4.Value And Not spinSeq2.Value = 0 Or
                        spinSeq3.Value = spinSeq4.Value And Not spinSeq3.Value = 0 Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005")) 'number sequence have identical duplicate
                        End If

                        ' Duplicates also usually break continuity. For example, {2,2,3} gives
                        ' 3-1=2, so PS013 is reported along with PS005.
                        If zconvert <> 1 Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS013")) 'number sequence must be continuous
                        End If

                        ' lblLength is parsed with CInt. Text that is not numeric throws, and the
                        ' Catch below adds that exception as an error.
                        If CInt(lblLength.Text) > 30 Then
                            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS014"))
                        End If

                    End If

                    ''end numbering tab validation

                    If cbEnableApproval.Checked Then
                        ' A local approval mode is required only when approval is enabled and no
                        ' third party is used.
                        If Not cbUseThird.Checked Then
                            If cmbApprovalMode.SelectedValue Is Nothing Then
                                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS019"))  'Approval Mode
                            End If
                        End If
                    End If

                End With
            End If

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


        ' Setting plCancel before throwing makes sure the save is stopped even if the exception is
        ' handled further up.
        If loEx.Haserror Then
            plCancel = True
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

End Class
