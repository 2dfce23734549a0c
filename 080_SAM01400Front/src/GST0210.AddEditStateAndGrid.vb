' Keeps the company exception security policy editor consistent while a record is added or edited,
' and supplies the grid with its rows. The conductor's add and edit events enable each numeric or
' grouped setting only when its own checkbox or radio button is on and the form is editable. Two
' spinner handlers share one calculation that derives the next password change date from a day of
' month and a month interval. The grid's list request fetches all company exceptions through the
' service client and raises any failure only after the client is closed.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
Imports SAM01400Front.GST0210ServiceRef

Partial Public Class GST0210
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Handles the conductor's add-state event, where plEnable says whether inputs may be edited.
    ''' Each setting is enabled as its toggle AND plEnable. False therefore disables every setting
    ''' whatever the toggles show, while True still leaves a setting greyed out when its toggle is
    ''' off.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_SetAdd(plEnable As Boolean) Handles rcCompanyExceptionSecurityPolicy.R_SetAdd
        Me.rrseMinimumPasswordLength.Enabled = _
        (If(rrcbMinimumPasswordLength.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseYouCanChangeYourPasswordAfter.Enabled = _
        (If(rrcbYouCanChangeYourPasswordAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrgbPasswordExpirationOption.Enabled = _
        (If(rrcbPasswordExpiration.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrsePasswordExpirationAfter.Enabled = _
        (If(rrrbPasswordExpirationAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = _
        ((If(rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = ToggleState.On, True, False)) _
        AndAlso plEnable)

        ' The month interval spinner is gated by the day-of-month radio button rather than a
        ' toggle of its own, because the interval is only used together with the day of month in
        ' the next-change calculation below.
        Me.rrsePasswordExpirationEvery.Enabled = _
        ((If(rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = ToggleState.On, True, False)) _
        AndAlso plEnable)

        Me.rrgbPasswordMustMeetComplexityRequirement.Enabled = _
        (If(rrcbPasswordMustMeetComplexityRequirement.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrgbLetterContain.Enabled = _
        (If(rrcbLetter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseEnforcePasswordHistoryFor.Enabled = _
        (If(rrcbEnforcePasswordHistoryFor.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseDurationForLockout.Enabled = _
        (If(rrcbDurationForLockout.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseWillBeLockedAfter.Enabled = _
        (If(rrcbWillBeLockedAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseInvalidLogonCountWillBeResettedAfter.Enabled = _
        (If(rrcbInvalidLogonCountWillBeRessetedAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)
    End Sub

    ''' <summary>
    ''' Applies the same rules as the add handler for the edit state, so any change to which toggle
    ''' gates which setting must be made in both handlers.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_SetEdit(plEnable As Boolean) Handles rcCompanyExceptionSecurityPolicy.R_SetEdit
        Me.rrseMinimumPasswordLength.Enabled = _
        (If(rrcbMinimumPasswordLength.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseYouCanChangeYourPasswordAfter.Enabled = _
        (If(rrcbYouCanChangeYourPasswordAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrgbPasswordExpirationOption.Enabled = _
        (If(rrcbPasswordExpiration.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrsePasswordExpirationAfter.Enabled = _
        (If(rrrbPasswordExpirationAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = _
        (If(rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrsePasswordExpirationEvery.Enabled = _
        (If(rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrgbPasswordMustMeetComplexityRequirement.Enabled = _
        (If(rrcbPasswordMustMeetComplexityRequirement.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrgbLetterContain.Enabled = _
        (If(rrcbLetter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseEnforcePasswordHistoryFor.Enabled = _
        (If(rrcbEnforcePasswordHistoryFor.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseDurationForLockout.Enabled = _
        (If(rrcbDurationForLockout.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseWillBeLockedAfter.Enabled = _
        (If(rrcbWillBeLockedAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)

        Me.rrseInvalidLogonCountWillBeResettedAfter.Enabled = _
        (If(rrcbInvalidLogonCountWillBeRessetedAfter.ToggleState = ToggleState.On, True, False) _
        AndAlso plEnable)
    End Sub

    Private Sub rrsePasswordExpirationAtCertainDayOfMonth_ValueChanged(sender As Object, e As EventArgs) Handles rrsePasswordExpirationAtCertainDayOfMonth.ValueChanged
        ' The date is recalculated only in ADD or EDIT mode, so a value loaded while browsing does
        ' not overwrite the stored next change date. A day of 0 means no day is chosen and is
        ' skipped, which also keeps New Date from receiving an invalid day.
        If (rcCompanyExceptionSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT _
        OrElse rcCompanyExceptionSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.ADD) _
        AndAlso rrsePasswordExpirationAtCertainDayOfMonth.Value > 0 Then
            ' Builds the chosen day in the current month and then adds the interval. For example,
            ' day 15 with interval 3 in month 3 gives day 15 of month 6. DateAdd clamps to the
            ' month's last day, so day 31 of month 1 plus one month gives the last day of month 2.
            Me.rrdtpNextPasswordChange.Value = New Date(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(rrsePasswordExpirationAtCertainDayOfMonth.Value))
            Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(rrsePasswordExpirationEvery.Value), rrdtpNextPasswordChange.Value)
        End If
    End Sub

    Private Sub rrsePasswordExpirationEvery_ValueChanged(sender As Object, e As EventArgs) Handles rrsePasswordExpirationEvery.ValueChanged
        ' Repeats the day-of-month handler's calculation so that changing either spinner refreshes
        ' the date; both handlers read the current values of both spinners.
        If (rcCompanyExceptionSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT _
        OrElse rcCompanyExceptionSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.ADD) _
        AndAlso rrsePasswordExpirationAtCertainDayOfMonth.Value > 0 Then
            Me.rrdtpNextPasswordChange.Value = New Date(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(rrsePasswordExpirationAtCertainDayOfMonth.Value))
            Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(rrsePasswordExpirationEvery.Value), rrdtpNextPasswordChange.Value)
        End If
    End Sub

    Private Sub R_RadGridView1_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles R_RadGridView1.R_ServiceGetListRecord
        Dim loEx As R_Exception
        Dim loServiceClient As GST0210ServiceClient
        Dim loTempResult As List(Of GST0210DTO)

        loServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0210Service, GST0210ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        loEx = New R_Exception
        loTempResult = New List(Of GST0210DTO)
        Try
            ' poEntity is not used; the whole list returned by the service becomes the grid's
            ' result.
            poListEntityResult = loServiceClient.svcGetCompanyExceptionList()
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loServiceClient.Close()
        End Try
        ' Errors collected in loEx are thrown only after the client has been closed in Finally, so
        ' the grid still sees the failure and the connection is released either way.
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub rdForceExpiration_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles rdForceExpiration.R_Before_Open_Form

    End Sub
End Class
