' A Telerik form that edits one general security policy record (password length, age, expiry,
' history and lockout rules) through the conductor rcGeneralSecurityPolicy and the binding source
' bsGeneralSecurityPolicy. Opening the form asks the conductor for the record, which the conductor
' handlers fetch from and save to a WCF service; R_Display then maps the stored expiry option
' string onto two radio buttons and a next-change date picker. In EDIT mode each option checkbox
' enables its input and restores the stored value or zero, and R_SetEdit redoes the same enabling
' whenever edit mode starts or ends. Before a save, R_Saving writes the radio choice and date back
' into the DTO and R_Validation rejects any enabled option whose number is zero.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization
Imports SAM01400FrontResources
Public Class GST0200
    ''' <summary>
    ''' Relative service path shared by the get and save handlers, both of which build their proxy
    ''' from it through R_ServiceClientWrapper.
    ''' </summary>
    Private C_ServiceName As String = "SAM01400Service/GST0200Service/GST0200Service.svc"
    ''' <summary>
    ''' Acts only in EDIT mode, so toggle changes raised while a record is displayed in other modes
    ''' leave the controls and values untouched. Turning the option on restores the day count from
    ''' the DTO currently held by the binding source; turning it off zeroes it.
    ''' </summary>
    Private Sub rrcbPasswordExpiration_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbPasswordExpiration.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            ' IIf returns an Object, which is converted back to Boolean for Enabled; the same
            ' pattern recurs in every handler below.
            Me.rrgbPasswordExpirationOption.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrsePasswordExpirationAfter.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IMAXIMUM_PASSWORD_AGE_DAYS, 0)
        End If
    End Sub

    ''' <summary>
    ''' Only enables or disables the complexity group box; no value is reset here, unlike the
    ''' numeric options.
    ''' </summary>
    Private Sub rrcbPasswordMustMeetComplexityRequirement_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbPasswordMustMeetComplexityRequirement.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrgbPasswordMustMeetComplexityRequirement.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
        End If
    End Sub

    ''' <summary>
    ''' Enables the letter-content group only while its checkbox is on, and only in EDIT mode.
    ''' </summary>
    Private Sub rrcbLetter_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbLetter.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrgbLetterContain.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
        End If
    End Sub


    ''' <summary>
    ''' Radio for expiry after a fixed number of days; its spin editor follows the radio state,
    ''' taking the stored day count when chosen and zero when not.
    ''' </summary>
    Private Sub rrrbPasswordExpirationAfter_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrrbPasswordExpirationAfter.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrsePasswordExpirationAfter.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrsePasswordExpirationAfter.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IMAXIMUM_PASSWORD_AGE_DAYS, 0)
        End If
    End Sub

    ''' <summary>
    ''' Radio for expiry on a given day of the month. Turning it on enables both the day and the
    ''' every-N-months editors, fills them from the DTO, shows the next-change date and computes it;
    ''' turning it off zeroes both editors, hides the date and clears the picker.
    ''' </summary>
    Private Sub rrrbPasswordExpirationAtCertainDayOfMonth_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrrbPasswordExpirationAtCertainDayOfMonth.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            ' Setting this value also raises
            ' rrsePasswordExpirationAtCertainDayOfMonth_ValueChanged, which runs the same date
            ' calculation as the block below.
            Me.rrsePasswordExpirationAtCertainDayOfMonth.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, 0)
            Me.rrsePasswordExpirationEvery.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrsePasswordExpirationEvery.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IMAXIMUM_PASSWORD_AGE_MONTH, 0)
            Me.rrlNextPasswordChange.Visible = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrdtpNextPasswordChange.Visible = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            If args.ToggleState = Enumerations.ToggleState.On Then
                ' A day of zero means no day chosen, so the picker keeps its previous value
                ' instead of being recalculated.
                If Me.rrsePasswordExpirationAtCertainDayOfMonth.Value > Decimal.Zero Then
                    ' Builds the given day in the current month and year; the DateTime constructor
                    ' needs that day to exist in the current month. Example: day 15 with every 3
                    ' gives the 15th of this month, then three months later.
                    Me.rrdtpNextPasswordChange.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(Me.rrsePasswordExpirationAtCertainDayOfMonth.Value))
                    ' DateAdd by months keeps the day where it can and clamps to the end of
                    ' shorter months, so a 31st moved one month may land on the 30th.
                    Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(Me.rrsePasswordExpirationEvery.Value), Me.rrdtpNextPasswordChange.Value)
                End If
            Else
                ' Clearing the picker matters because R_Saving reads its value only when the
                ' day-of-month radio is checked.
                Me.rrdtpNextPasswordChange.SetToNullValue()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Minimum length editor follows its checkbox; off sets zero, on restores the stored length.
    ''' </summary>
    Private Sub rrcbMinimumPasswordLength_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbMinimumPasswordLength.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrseMinimumPasswordLength.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrseMinimumPasswordLength.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IMINIMUM_PASSWORD_LENGTH, 0)
        End If
    End Sub

    ''' <summary>
    ''' Minimum password age editor follows its checkbox, restoring the stored age or zero.
    ''' </summary>
    Private Sub rrcbYouCanChangeYourPasswordAfter_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbYouCanChangeYourPasswordAfter.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrseYouCanChangeYourPasswordAfter.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrseYouCanChangeYourPasswordAfter.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IMINIMUM_PASSWORD_AGE, 0)
        End If
    End Sub

    ''' <summary>
    ''' Password history count follows its checkbox, restoring the stored count or zero.
    ''' </summary>
    Private Sub rrcbEnforcePasswordHistoryFor_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbEnforcePasswordHistoryFor.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrseEnforcePasswordHistoryFor.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrseEnforcePasswordHistoryFor.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IENFORCE_PASSWORD_HISTORY, 0)
        End If
    End Sub

    ''' <summary>
    ''' Lockout duration follows its checkbox, restoring the stored duration or zero.
    ''' </summary>
    Private Sub rrcbDurationForLockout_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbDurationForLockout.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrseDurationForLockout.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrseDurationForLockout.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IACCOUNT_LOCKOUT_DURATION, 0)
        End If
    End Sub

    ''' <summary>
    ''' Lockout threshold follows its checkbox, restoring the stored threshold or zero.
    ''' </summary>
    Private Sub rrcbWillBeLockedAfter_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbWillBeLockedAfter.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrseWillBeLockedAfter.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrseWillBeLockedAfter.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IACCOUNT_LOCKOUT_THRESHOLD, 0)
        End If
    End Sub

    ''' <summary>
    ''' Reset-count editor follows its checkbox, restoring the stored value or zero.
    ''' </summary>
    Private Sub rrcbInvalidLogonCountWillBeRessetedAfter_ToggleStateChanged(sender As System.Object, args As StateChangedEventArgs) Handles rrcbInvalidLogonCountWillBeRessetedAfter.ToggleStateChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            Me.rrseInvalidLogonCountWillBeResettedAfter.Enabled = IIf(args.ToggleState = Enumerations.ToggleState.On, True, False)
            Me.rrseInvalidLogonCountWillBeResettedAfter.Value = IIf(args.ToggleState = Enumerations.ToggleState.On, CType(Me.bsGeneralSecurityPolicy.Current, SAM01400Front.GST0200ServiceRef.GST0200DTO)._IRESET_ACCOUNT_LOCKOUT_THRESHOLD, 0)
        End If
    End Sub
    ''' <summary>
    ''' Runs when the form opens; the parameter is not used. A blank DTO is handed to the conductor,
    ''' and the get handler below passes its entity to the service unchanged.
    ''' </summary>
    Private Sub GST0200_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcls As New R_Exception
        Dim loRes As New Resources_Dummy_Class()

        Try
            Dim lodto As New SAM01400Front.GST0200ServiceRef.GST0200DTO
            Me.rcGeneralSecurityPolicy.R_GetEntity(lodto)

        Catch ex As Exception
            ' Errors are gathered into an R_Exception and rethrown once, so the framework receives
            ' its own exception type.
            lcls.Add(ex)
        End Try

        lcls.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Maps the option string onto the radio buttons. Only "days" and "daysofmonth" are recognised;
    ''' any other value leaves both radios and the date picker as they were.
    ''' </summary>
    Private Sub rcGeneralSecurityPolicy_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcGeneralSecurityPolicy.R_Display
        With CType(poEntity, GST0200ServiceRef.GST0200DTO)
            If ._CMAXIMUM_PASSWORD_AGE_OPTION = "days" Then
                Me.rrrbPasswordExpirationAfter.IsChecked = True
                Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = False
                Me.rrlNextPasswordChange.Visible = False
                Me.rrdtpNextPasswordChange.Visible = False
                ' Clears any date left from a previous record, since the picker is hidden but
                ' still holds a value.
                Me.rrdtpNextPasswordChange.SetToNullValue()
            Else
                If ._CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth" Then
                    Me.rrrbPasswordExpirationAfter.IsChecked = False
                    Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = True
                    Me.rrlNextPasswordChange.Visible = True
                    Me.rrdtpNextPasswordChange.Visible = True
                    ' Parses the effective date as yyyyMMdd: characters 0 to 3 give the year, 4 to
                    ' 5 the month and 6 to 7 the day, so the string must hold at least eight
                    ' digits. This is the same format R_Saving writes.
                    Me.rrdtpNextPasswordChange.Value = New DateTime(CInt(._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(0, 4)), CInt(._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(4, 2)), CInt(._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(6, 2)))
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the radio choice back into the DTO before it is saved, and only in EDIT mode. If
    ''' neither radio is checked the option and date fields keep whatever they held.
    ''' </summary>
    Private Sub rcGeneralSecurityPolicy_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcGeneralSecurityPolicy.R_Saving
        If peMode = R_Conductor.e_Mode.EDIT Then
            With CType(poEntity, GST0200ServiceRef.GST0200DTO)
                If Me.rrrbPasswordExpirationAfter.IsChecked Then
                    ._CMAXIMUM_PASSWORD_AGE_OPTION = "days"
                    ' The days option carries no effective date, so it is stored as an empty
                    ' string.
                    ._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = ""

                Else
                    If Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked Then
                        ._CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth"
                        ' Formatted as yyyyMMdd so R_Display can read it back by position.
                        ._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = Me.rrdtpNextPasswordChange.Value.ToString("yyyyMMdd")
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Fetches the record from the service; a proxy is created on each call, and any failure is
    ''' rethrown as an R_Exception for the conductor to handle.
    ''' </summary>
    Private Sub rcGeneralSecurityPolicy_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles rcGeneralSecurityPolicy.R_ServiceGetRecord
        Dim loProxy As GST0200ServiceRef.GST0200ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GST0200ServiceRef.IGST0200Service, GST0200ServiceRef.GST0200ServiceClient)(R_FrontEnd.e_ServiceClientType.Connection, Me.C_ServiceName)
        Dim loEx As New R_Exception


        Try
            poEntityResult = loProxy.Svc_R_GetRecord(CType(poEntity, GST0200ServiceRef.GST0200DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends the DTO and the conductor mode to the service and hands the returned DTO back as the
    ''' result.
    ''' </summary>
    Private Sub rcGeneralSecurityPolicy_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles rcGeneralSecurityPolicy.R_ServiceSave
        Dim loEx As New R_Exception
        Dim loProxy As GST0200ServiceRef.GST0200ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GST0200ServiceRef.IGST0200Service, GST0200ServiceRef.GST0200ServiceClient)(R_FrontEnd.e_ServiceClientType.Connection, Me.C_ServiceName)


        Try
            poEntityResult = loProxy.Svc_R_Save(CType(poEntity, GST0200ServiceRef.GST0200DTO), peMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reports success without taking any lock, so editing always proceeds.
    ''' </summary>
    Private Sub GST0200_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        plSuccessLockUnlock = True
    End Sub

    ''' <summary>
    ''' Each editor is enabled only when its checkbox or radio is on and plEnable is true, so
    ''' leaving edit mode disables all of them and entering it restores the per-option state. Values
    ''' are not changed here, unlike in the toggle handlers.
    ''' </summary>
    Private Sub rcGeneralSecurityPolicy_R_SetEdit(plEnable As Boolean) Handles rcGeneralSecurityPolicy.R_SetEdit
        Me.rrseMinimumPasswordLength.Enabled = If(IIf(Me.rrcbMinimumPasswordLength.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrseYouCanChangeYourPasswordAfter.Enabled = If(IIf(Me.rrcbYouCanChangeYourPasswordAfter.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrgbPasswordExpirationOption.Enabled = If(IIf(Me.rrcbPasswordExpiration.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrsePasswordExpirationAfter.Enabled = If(IIf(Me.rrrbPasswordExpirationAfter.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = If(IIf(Me.rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        ' The every-N-months editor follows the day-of-month radio, the same as the day editor
        ' above.
        Me.rrsePasswordExpirationEvery.Enabled = If(IIf(Me.rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrgbPasswordMustMeetComplexityRequirement.Enabled = If(IIf(Me.rrcbPasswordMustMeetComplexityRequirement.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrgbLetterContain.Enabled = If(IIf(Me.rrcbLetter.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrseEnforcePasswordHistoryFor.Enabled = If(IIf(Me.rrcbEnforcePasswordHistoryFor.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrseDurationForLockout.Enabled = If(IIf(Me.rrcbDurationForLockout.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrseWillBeLockedAfter.Enabled = If(IIf(Me.rrcbWillBeLockedAfter.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)
        Me.rrseInvalidLogonCountWillBeResettedAfter.Enabled = If(IIf(Me.rrcbInvalidLogonCountWillBeRessetedAfter.ToggleState = Enumerations.ToggleState.On, True, False) AndAlso plEnable, True, False)

    End Sub

    ''' <summary>
    ''' Recomputes the next-change date when the day changes in EDIT mode, using the same formula as
    ''' the radio handler; a day of zero leaves the date alone.
    ''' </summary>
    Private Sub rrsePasswordExpirationAtCertainDayOfMonth_ValueChanged(sender As System.Object, e As System.EventArgs) Handles rrsePasswordExpirationAtCertainDayOfMonth.ValueChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            If Me.rrsePasswordExpirationAtCertainDayOfMonth.Value > Decimal.Zero Then
                Me.rrdtpNextPasswordChange.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(Me.rrsePasswordExpirationAtCertainDayOfMonth.Value))
                Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(Me.rrsePasswordExpirationEvery.Value), Me.rrdtpNextPasswordChange.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the month interval also recomputes the date, but only once a day greater than zero
    ''' is set.
    ''' </summary>
    Private Sub rrsePasswordExpirationEvery_ValueChanged(sender As System.Object, e As System.EventArgs) Handles rrsePasswordExpirationEvery.ValueChanged
        If rcGeneralSecurityPolicy.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Then
            If Me.rrsePasswordExpirationAtCertainDayOfMonth.Value > Decimal.Zero Then
                Me.rrdtpNextPasswordChange.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(Me.rrsePasswordExpirationAtCertainDayOfMonth.Value))
                Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(Me.rrsePasswordExpirationEvery.Value), Me.rrdtpNextPasswordChange.Value)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens GST0210 from this button without passing a parameter.
    ''' </summary>
    Private Sub rdCompanyExceptionPolicy_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles rdCompanyExceptionPolicy.R_Before_Open_Form
        poTargetForm = New GST0210

    End Sub

    ''' <summary>
    ''' Opens GST0230 from this button without passing a parameter.
    ''' </summary>
    Private Sub rdForceExpiration_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles rdForceExpiration.R_Before_Open_Form
        poTargetForm = New GST0230
    End Sub

    ''' <summary>
    ''' Opens GST0220 from this button without passing a parameter.
    ''' </summary>
    Private Sub rdUserExceptionPolicy_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles rdUserExceptionPolicy.R_Before_Open_Form
        poTargetForm = New GST0220
    End Sub

    ''' <summary>
    ''' Nothing is done when an owned form returns.
    ''' </summary>
    Private Sub GST0200_R_Return_From_Predefined(poOwnedForm As R_FrontEnd.R_FormBase) Handles Me.R_Return_From_Predefined

    End Sub

    ''' <summary>
    ''' Runs before a save in EDIT mode. Each enabled flag on the DTO whose numeric value is zero
    ''' adds its message code. All errors are collected first, so every failing rule is reported
    ''' together, and then the save is cancelled.
    ''' </summary>
    Private Sub rcGeneralSecurityPolicy_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles rcGeneralSecurityPolicy.R_Validation

        Dim lcls As New R_Common.R_Exception
        Try

            If peMode = R_Conductor.e_Mode.EDIT Then
                With CType(poEntity, SAM01400Front.GST0200ServiceRef.GST0200DTO)
                    If ._LMINIMUM_PASSWORD_LENGTH = True And ._IMINIMUM_PASSWORD_LENGTH = 0 Then
                        lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS002", Nothing, ""))
                    End If

                    If ._LMINIMUM_PASSWORD_AGE = True And ._IMINIMUM_PASSWORD_AGE = 0 Then
                        lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS003", Nothing, ""))
                    End If

                    If ._LMAXIMUM_PASSWORD_AGE = True Then

                        ' The flags come from the DTO, but the expiry choice comes from the radio
                        ' controls. ElseIf allows at most one expiry error: day 0 with month 3
                        ' gives PS005, while day 10 with month 0 gives PS006. PS006 only shows
                        ' once the day is non-zero.
                        If Me.rrrbPasswordExpirationAfter.IsChecked = True And ._IMAXIMUM_PASSWORD_AGE_DAYS = 0 Then
                            lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS004", Nothing, ""))

                        ElseIf Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = True And ._IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH = 0 Then
                            lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS005", Nothing, ""))
                        ElseIf Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = True And ._IMAXIMUM_PASSWORD_AGE_MONTH = 0 Then
                            lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS006", Nothing, ""))
                        End If
                    End If

                    If ._LENFORCE_PASSWORD_HISTORY = True And ._IENFORCE_PASSWORD_HISTORY = 0 Then
                        lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS001", Nothing, ""))
                    End If

                    If ._LACCOUNT_LOCKOUT_DURATION = True And ._IACCOUNT_LOCKOUT_DURATION = 0 Then
                        lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS007", Nothing, ""))
                    End If

                    If ._LACCOUNT_LOCKOUT_THRESHOLD = True And ._IACCOUNT_LOCKOUT_THRESHOLD = 0 Then
                        lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS008", Nothing, ""))
                    End If

                    If ._LRESET_ACCOUNT_LOCKOUT_THRESHOLD = True And ._IRESET_ACCOUNT_LOCKOUT_THRESHOLD = 0 Then
                        lcls.Add(R_Utility.R_GetError(GetType(SAM01400FrontResources.Resources_Dummy_Class), "PS009", Nothing, ""))
                    End If

                End With

            End If
        Catch ex As Exception
            ' Unexpected exceptions during the checks are collected too, so they also cancel the
            ' save.
            lcls.Add(ex)
        End Try

        ' plCancel is set only when an error exists, and before the throw, so the conductor stops
        ' the save.
        If lcls.Haserror Then
            plCancel = True
            lcls.ThrowExceptionIfErrors()
        End If
    End Sub

End Class
