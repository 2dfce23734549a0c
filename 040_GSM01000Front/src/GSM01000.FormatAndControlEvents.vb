' Builds a live example of a document number format and keeps the numbering and approval controls
' consistent with the bound record. The number has up to four slots; getFormatDocument places the
' department, transaction code, period and running number into slots chosen by spinSeq1 to
' spinSeq4, and almost every format-related control change re-runs it to refresh lblExampleFormat
' and lblLength. Toggle handlers enable or disable the matching delimiter and sequence controls;
' when an option is switched off they clear the current record's fields and call ResetBindings so
' the bound controls show the cleared values. Several handlers act only while iFlag is True, which
' btnCancel sets to False. The R_Before_Open_Form handlers copy selected fields of the current
' record into a new DTO handed to a child form.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
Imports System.ServiceModel
Imports GSM01000Common.GSM01000DTO

Partial Public Class GSM01000
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Each sequence spinner value 1 to 4 puts its element's placeholder into lcNum..lcNum4 and its
    ''' delimiter into lcDept..lcDept4; a value of 0 or anything outside 1 to 4 leaves the element
    ''' out. If two spinners share a slot, the later block overwrites it, so the number beats the
    ''' period, which beats the transaction code, which beats the department. Only _cPeriodMode is
    ''' read from poParam. Example: prefix "INV" with delimiter "-", department in slot 1 with
    ''' delimiter "/", a 5-digit number in slot 2, no suffix: "INV" + "-" + "DDDDDDDD" + "/" +
    ''' "99999" = "INV-DDDDDDDD/99999", length 18.
    ''' </summary>
    Private Function getFormatDocument(ByVal poParam As GSM01000Front.GSM01000ServiceRef.GSM01000DTO) As String
        Dim lcResult As String
        Dim lcDept = ""
        Dim lcDept2 = ""
        Dim lcDept3 = ""
        Dim lcDept4 = ""
        Dim lcTran = ""
        Dim lcTran2 = ""
        Dim lcTran3 = ""
        Dim lcTran4 = ""
        Dim lcPeriod = ""
        Dim lcPeriod2 = ""
        Dim lcPeriod3 = ""
        Dim lcPeriod4 = ""
        Dim lcNum = ""
        Dim lcNum2 = ""
        Dim lcNum3 = ""
        Dim lcNum4 = ""

        ' Placeholders: eight "D" for the department, six "T" for the transaction code, "YYYYMM"
        ' or "YYYY" for the period, and spinLength "9"s for the running number.
        With poParam
            If spinSeq1.Value = 1 Then
                lcNum = New String("D", 8)
                lcDept = cmbDelDept.SelectedValue
            ElseIf spinSeq1.Value = 2 Then
                lcNum2 = New String("D", 8)
                lcDept2 = cmbDelDept.SelectedValue
            ElseIf spinSeq1.Value = 3 Then
                lcNum3 = New String("D", 8)
                lcDept3 = cmbDelDept.SelectedValue
            ElseIf spinSeq1.Value = 4 Then
                lcNum4 = New String("D", 8)
                lcDept4 = cmbDelDept.SelectedValue
            End If

            If spinSeq2.Value = 1 Then
                lcNum = New String("T", 6)
                lcDept = cmbDelTransCode.SelectedValue
            ElseIf spinSeq2.Value = 2 Then
                lcNum2 = New String("T", 6)
                lcDept2 = cmbDelTransCode.SelectedValue
            ElseIf spinSeq2.Value = 3 Then
                lcNum3 = New String("T", 6)
                lcDept3 = cmbDelTransCode.SelectedValue
            ElseIf spinSeq2.Value = 4 Then
                lcNum4 = New String("T", 6)
                lcDept4 = cmbDelTransCode.SelectedValue
            End If

            If spinSeq3.Value = 1 Then
                ' Period mode "1" means a monthly period (YYYYMM); any other value, including
                ' Nothing, gives a yearly YYYY placeholder.
                If poParam._cPeriodMode = "1" Then
                    lcNum = "YYYYMM"
                Else
                    lcNum = "YYYY"
                End If
                lcDept = cmbDelPeriod.SelectedValue
            ElseIf spinSeq3.Value = 2 Then
                If poParam._cPeriodMode = "1" Then
                    lcNum2 = "YYYYMM"
                Else
                    lcNum2 = "YYYY"
                End If
                lcDept2 = cmbDelPeriod.SelectedValue
            ElseIf spinSeq3.Value = 3 Then
                If poParam._cPeriodMode = "1" Then
                    lcNum3 = "YYYYMM"
                Else
                    lcNum3 = "YYYY"
                End If
                lcDept3 = cmbDelPeriod.SelectedValue
            ElseIf spinSeq3.Value = 4 Then
                If poParam._cPeriodMode = "1" Then
                    lcNum4 = "YYYYMM"
                Else
                    lcNum4 = "YYYY"
                End If
                lcDept4 = cmbDelPeriod.SelectedValue
            End If

            If spinSeq4.Value = 1 Then
                ' spinLength sets the digit count, so a length of 0 gives an empty placeholder and
                ' drops the number from the example.
                lcNum = New String("9", spinLength.Value)
                lcDept = cmbDelLength.SelectedValue
            ElseIf spinSeq4.Value = 2 Then
                lcNum2 = New String("9", spinLength.Value)
                lcDept2 = cmbDelLength.SelectedValue
            ElseIf spinSeq4.Value = 3 Then
                lcNum3 = New String("9", spinLength.Value)
                lcDept3 = cmbDelLength.SelectedValue
            ElseIf spinSeq4.Value = 4 Then
                lcNum4 = New String("9", spinLength.Value)
                lcDept4 = cmbDelLength.SelectedValue
            End If

            ' A slot's delimiter is kept only when some later slot or the suffix is non-empty, so
            ' the format never ends in a dangling separator. The test looks at the later
            ' placeholders, not at the next slot alone: slot 1 keeps its delimiter when slot 2 is
            ' empty but slot 3 is filled.
            If String.IsNullOrEmpty(lcNum2) And String.IsNullOrEmpty(lcNum3) And String.IsNullOrEmpty(lcNum4) And String.IsNullOrEmpty(txtSuffix.Text) Then
                lcDept = ""
            End If

            If String.IsNullOrEmpty(lcNum3) And String.IsNullOrEmpty(lcNum4) And String.IsNullOrEmpty(txtSuffix.Text) Then
                lcDept2 = ""
            End If

            If String.IsNullOrEmpty(lcNum4) And String.IsNullOrEmpty(txtSuffix.Text) Then
                lcDept3 = ""
            End If

            ' The last slot's delimiter depends only on the suffix, since no slot follows it.
            If String.IsNullOrEmpty(txtSuffix.Text) Then
                lcDept4 = ""
            End If

            ' The prefix delimiter is added only when the prefix box has text; the prefix and
            ' suffix themselves are trimmed.
            lcResult = Trim(txtPrefix.Text) +
                                    IIf(txtPrefix.Text = "", "", cmbDelPrefix.SelectedValue) +
                                    lcNum +
                                    lcDept +
                                    lcNum2 +
                                    lcDept2 +
                                    lcNum3 +
                                    lcDept3 +
                                    lcNum4 +
                                    lcDept4 +
                                    Trim(txtSuffix.Text)

            ' Updating the length label here means every caller refreshes both labels together.
            lblLength.Text = lcResult.Length

            Return lcResult
        End With

    End Function

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        ' The numbering and approval child forms stay unavailable while the record is being
        ' edited.
        btnApproval.Enabled = False
        btnNumbering.Enabled = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Clearing iFlag stops the toggle and combo handlers below from resetting fields while the
        ' cancelled changes are rolled back.
        iFlag = False
        gvTransCode.Enabled = True
    End Sub

    Private Sub cbIncremental_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbIncremental.ToggleStateChanged
        ' The controls are only adjusted outside Normal (view) mode, so browsing records doesn't
        ' enable the editors.
        If Not (conGSM01000.R_Mode = R_Conductor.e_Mode.Normal) Then
            With cbIncremental
                cmbByDept.Enabled = .Checked
                cbShowTransCode.Enabled = .Checked
                cmbPeriodMode.Enabled = .Checked
                spinLength.Enabled = .Checked
                cmbDelLength.Enabled = .Checked
                spinSeq4.Enabled = .Checked
                txtPrefix.Enabled = .Checked
                txtSuffix.Enabled = .Checked
                ' Unchecking incremental numbering wipes every numbering setting on the current
                ' record and sets all sequence spinners to 0; each spinner change fires its
                ' ValueChanged handler, which rebuilds the example with no slots filled.
                If Not cbIncremental.Checked Then
                    With CType(bsGSM01000.Current, GSM01000Front.GSM01000ServiceRef.GSM01000DTO)
                        ._lIncrementFlag = False
                        ._cDeptDelim = ""
                        ._cTransDelim = ""
                        ._cPeriodDelim = ""
                        ._cNumberDelim = ""
                        ._cPrefixDelim = ""
                        ._lDeptMode = False
                        ._lTransactionMode = False
                        ._iNumberLength = 0
                        ._cPeriodMode = Nothing
                        ._cPrefix = ""
                        ._cSuffix = ""
                    End With
                    ' ResetBindings(False) pushes the cleared values to the bound controls without
                    ' treating it as a change to the data source's structure.
                    bsGSM01000.ResetBindings(False)

                    cmbDelDept.Enabled = False
                    cmbDelTransCode.Enabled = False
                    cmbDelPeriod.Enabled = False
                    cmbDelLength.Enabled = False
                    cmbDelPrefix.Enabled = False

                    spinSeq1.Enabled = False
                    spinSeq1.Value = 0
                    spinSeq2.Enabled = False
                    spinSeq2.Value = 0
                    spinSeq3.Enabled = False
                    spinSeq3.Value = 0
                    spinSeq4.Enabled = False
                    spinSeq4.Value = 0
                End If
            End With

        End If
    End Sub

    Private Sub cmbDelDept_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDelDept.SelectedValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub cmbDelTransCode_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDelTransCode.SelectedValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub cmbDelPeriod_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDelPeriod.SelectedValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub cmbDelLength_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDelLength.SelectedValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub cmbDelPrefix_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDelPrefix.SelectedValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub cmbByDept_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbByDept.SelectedValueChanged

        ' Department numbering is only editable while incremental numbering is on and iFlag is
        ' True.
        If cbIncremental.Checked Then
            If iFlag Then
                If cbIncremental.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On _
                    AndAlso cmbByDept.SelectedValue = True Then
                    cmbDelDept.Enabled = True
                    spinSeq1.Enabled = True
                Else
                    ' Turning department mode off puts the department delimiter back at its first
                    ' item and frees slot 1 by setting spinSeq1 to 0.
                    cmbDelDept.SelectedIndex = 0
                    cmbDelDept.Enabled = False
                    spinSeq1.Value = 0
                    spinSeq1.Enabled = False
                End If
            End If
        End If


    End Sub

    Private Sub cmbPeriodMode_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbPeriodMode.SelectedValueChanged

        If cbIncremental.Checked Then
            If iFlag Then
                ' Choosing any period mode enables its delimiter and slot spinner; they are not
                ' disabled again here when the selection becomes Nothing.
                If Not cmbPeriodMode.SelectedValue Is Nothing Then
                    cmbDelPeriod.Enabled = True
                    spinSeq3.Enabled = True
                End If
            End If
            ' In Edit mode the new period mode is written into the bound record before the example
            ' is rebuilt, because getFormatDocument reads _cPeriodMode from the record instead of
            ' from the combo.
            If conGSM01000.R_Mode = R_Conductor.e_Mode.Edit Then
                CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)._cPeriodMode = cmbPeriodMode.SelectedValue
                bsGSM01000.ResetBindings(False)
                lblExampleFormat.Text = getFormatDocument(goCurrent)
            End If
        End If

    End Sub

    Private Sub cbShowTransCode_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbShowTransCode.ToggleStateChanged

        If cbIncremental.Checked Then
            If iFlag Then
                ' Matches the department handler: enabling shows the transaction-code delimiter
                ' and spinSeq2; disabling also blanks _cTransDelim on the current record and sets
                ' spinSeq2 to 0.
                If cbIncremental.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On _
                        AndAlso cbShowTransCode.Checked Then
                    cmbDelTransCode.Enabled = True
                    spinSeq2.Enabled = True
                Else
                    CType(bsGSM01000.Current, GSM01000Front.GSM01000ServiceRef.GSM01000DTO)._cTransDelim = ""
                    cmbDelTransCode.SelectedIndex = 0
                    cmbDelTransCode.Enabled = False
                    spinSeq2.Value = 0
                    spinSeq2.Enabled = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' This empty handler performs no action; the approval logic runs on ToggleStateChanged.
    ''' </summary>
    Private Sub cbEnableApproval_CheckStateChanged(sender As Object, e As EventArgs) Handles cbEnableApproval.CheckStateChanged
    End Sub

    Private Sub cbEnableApproval_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbEnableApproval.ToggleStateChanged
        ' Switching approval off clears the approval flags and mode on the current record and
        ' resets both approval combos, but only while iFlag is True.
        If iFlag Then
            gbApproval.Enabled = cbEnableApproval.Checked
            If Not cbEnableApproval.Checked Then
                bsGSM01000.Current._lApprovalFlag = False
                bsGSM01000.Current._lApprovalDept = False
                bsGSM01000.Current._lUseThirdParty = False
                bsGSM01000.Current._cApprovalMode = ""
                cmbByDept1.SelectedValue = 0
                cmbApprovalMode.SelectedIndex = -1
                bsGSM01000.ResetBindings(False)
            End If
        End If

        ' Visibility runs whatever iFlag is: grp1 appears for third-party approval, grp2 for
        ' internal approval, and both are hidden when approval is off.
        If cbEnableApproval.Checked Then
            If cbUseThird.Checked Then
                grp1.Visible = True
                grp2.Visible = False
            Else
                grp1.Visible = False
                grp2.Visible = True
            End If
        Else
            grp1.Visible = False
            grp2.Visible = False
        End If
    End Sub

    Private Sub cbUseThird_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbUseThird.ToggleStateChanged
        If iFlag Then
            ' Third-party approval replaces department approval and the approval mode, so those
            ' fields are cleared and their combos are disabled while the toggle is On.
            If cbUseThird.Checked Then
                With CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)
                    ._lUseThirdParty = True
                    ._lApprovalDept = False
                    ._cApprovalMode = Nothing
                End With
                bsGSM01000.ResetBindings(False)
            End If
            cmbApprovalMode.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, False, True)
            cmbByDept1.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, False, True)
        End If

        ' URL fields are editable only in Add or Edit mode with third-party approval on; turning
        ' third party off blanks both the text boxes and the record's view and API URLs.
        If conGSM01000.R_Mode = R_Conductor.e_Mode.Add Or conGSM01000.R_Mode = R_Conductor.e_Mode.Edit Then
            If cbUseThird.Checked Then
                txtUrl.Enabled = True
                txtAPI.Enabled = True
            Else
                txtUrl.Enabled = False
                txtUrl.Text = ""
                txtAPI.Enabled = False
                txtAPI.Text = ""
                bsGSM01000.Current._CTHIRD_PARTY_VIEW_URL = ""
                bsGSM01000.Current._CTHIRD_PARTY_API_URL = ""
            End If
        End If

        ' Same visibility rule as in cbEnableApproval_ToggleStateChanged, repeated so either
        ' toggle leaves the groups correct.
        If cbEnableApproval.Checked Then
            If cbUseThird.Checked Then
                grp1.Visible = True
                grp2.Visible = False
            Else
                grp1.Visible = False
                grp2.Visible = True
            End If
        Else
            grp1.Visible = False
            grp2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each sequence spinner, the length spinner, the delimiter combos and the prefix and suffix
    ''' text rebuild the example on every change.
    ''' </summary>
    Private Sub spinSeq1_ValueChanged(sender As Object, e As EventArgs) Handles spinSeq1.ValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub spinSeq2_ValueChanged(sender As Object, e As EventArgs) Handles spinSeq2.ValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub spinSeq3_ValueChanged(sender As Object, e As EventArgs) Handles spinSeq3.ValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub spinSeq4_ValueChanged(sender As Object, e As EventArgs) Handles spinSeq4.ValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub spinLength_ValueChanged(sender As Object, e As EventArgs) Handles spinLength.ValueChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub txtPrefix_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefix.LostFocus
        ' The prefix delimiter is enabled only when a prefix exists; clearing the prefix resets
        ' the delimiter to its first item, matching getFormatDocument, which skips the delimiter
        ' for an empty prefix.
        If Not String.IsNullOrEmpty(txtPrefix.Text) Then
            cmbDelPrefix.Enabled = True
        Else
            cmbDelPrefix.Enabled = False
            cmbDelPrefix.SelectedIndex = 0
            txtPrefix.Text = ""
        End If
    End Sub

    Private Sub txtSuffix_TextChanged(sender As Object, e As EventArgs) Handles txtSuffix.TextChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub txtPrefix_TextChanged(sender As Object, e As EventArgs) Handles txtPrefix.TextChanged
        lblExampleFormat.Text = getFormatDocument(goCurrent)
    End Sub

    Private Sub btnNumbering_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnNumbering.R_Before_Open_Form
        ' A new DTO is built instead of passing the bound record, so GSM01010 receives only the
        ' numbering fields plus the company, selected property and user.
        Dim loParam As New GSM01000ServiceRef.GSM01000DTO

        With loParam
            ._cTransactionCode = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)._cTransactionCode
            ._cTransactionName = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)._cTransactionName
            ._lDeptMode = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)._lDeptMode
            ._cPeriodMode = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)._cPeriodMode
            ._iNumberLength = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)._iNumberLength
            ._cCompanyId = lcCompId
            ._CPROPERTY_ID = CType(cmbProperty.SelectedValue, String)
            ._cUpdateBy = lcUserId
        End With

        poParameter = loParam
        poTargetForm = New GSM01010()
    End Sub

    Private Sub btnApproval_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnApproval.R_Before_Open_Form
        ' GSM01020 gets the transaction identity with its approval settings and department mode.
        Dim loParam As New GSM01000ServiceRef.GSM01000DTO
        Dim loDTO As GSM01000ServiceRef.GSM01000DTO

        loDTO = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)

        With loParam
            ._cTransactionCode = loDTO._cTransactionCode
            ._cTransactionName = loDTO._cTransactionName
            ._lApprovalDept = loDTO._lApprovalDept
            ._cApprovalMode = loDTO._cApprovalMode
            ._lDeptMode = loDTO._lDeptMode
            ._cCompanyId = lcCompId
            ._CPROPERTY_ID = CType(cmbProperty.SelectedValue, String)
            ._cUpdateBy = lcUserId
        End With

        poParameter = loParam
        poTargetForm = New GSM01020()
    End Sub

    Private Sub btnParameter_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnParameter.R_Before_Open_Form
        ' GSM01030 gets the transaction identity and the cmbByDept selection cast to String as
        ' _cDeptCode.
        Dim loParam As New GSM01000ServiceRef.GSM01000DTO
        Dim loDTO As GSM01000ServiceRef.GSM01000DTO

        loDTO = CType(bsGSM01000.Current, GSM01000ServiceRef.GSM01000DTO)

        With loParam
            ._cTransactionCode = loDTO._cTransactionCode
            ._cTransactionName = loDTO._cTransactionName
            ._cCompanyId = lcCompId
            ._CPROPERTY_ID = CType(cmbProperty.SelectedValue, String)
            ._cUpdateBy = lcUserId
            ._cDeptCode = CType(cmbByDept.SelectedValue, String)
        End With

        poParameter = loParam
        poTargetForm = New GSM01030()
    End Sub

    Private Sub btnDeptList_R_After_Open_Form(poPopUpResult As System.Windows.Forms.DialogResult, poPopUpEntityResult As Object) Handles btnDeptList.R_After_Open_Form
        ' After the department list closes, the service reports whether numbering is already used
        ' in a transaction for the selected property; btnGenerate is shown only when it is not.
        ' The client is closed right after that call.
        Dim loCls As GSM01000ServiceRef.GSM01000ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01000ServiceRef.IGSM01000Service, GSM01000ServiceRef.GSM01000ServiceClient)(e_ServiceClientType.RegularService, cServiceName)

        btnGenerate.Visible = Not loCls.NumberingHasUsedInTransaction(cmbProperty.SelectedValue)
        loCls.Close()
        ' Only an OK result reloads the entity for the current list row, so a cancelled dialog
        ' leaves the form unchanged.
        If poPopUpResult = Windows.Forms.DialogResult.OK Then
            conGSM01000.R_GetEntity(bsGSM01000List.Current)
        End If
    End Sub
End Class
