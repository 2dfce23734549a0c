' Keeps the security policy editor's inputs consistent with its toggles and moves records between
' the form and the GST0210 service through the rcCompanyExceptionSecurityPolicy conductor. Each
' toggle handler acts only while the conductor is in Add or Edit mode. It enables the dependent
' input and, when switched on, reloads that input from the record currently in
' bsCompanyExceptionSecurityPolicy; when switched off it writes zero. R_Display turns the stored
' expiration option into the radio pair and the next-change date, and R_Saving writes them back,
' so both must keep the same option strings and yyyyMMdd format. Every service handler opens its
' own client, closes it in Finally, and rethrows collected errors only after closing.
Imports R_Common
Imports R_FrontEnd
Imports SAM01400Front.GST0210ServiceRef

Partial Public Class GST0210
    Inherits R_FrontEnd.R_FormBase

#Region "UI"

#Region "Toggle State"

    ''' <summary>
    ''' The mode guard means a toggle change made while the conductor is in Normal mode, such as the
    ''' IsChecked assignments in R_Display, leaves Enabled untouched; only Add and Edit react.
    ''' </summary>
    Private Sub rrcbPasswordExpiration_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbPasswordExpiration.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            ' Only the On state enables the group, so Off and Indeterminate both disable it.
            rrgbPasswordExpirationOption.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
        End If
    End Sub

    Private Sub rrcbPasswordMustMeetComplexityRequirement_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbPasswordMustMeetComplexityRequirement.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            ' Same rule as the expiration group: the complexity options are editable only while
            ' this box is On.
            rrgbPasswordMustMeetComplexityRequirement.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
        End If
    End Sub

    Private Sub rrcbLetter_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbLetter.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            ' The letter-content options follow this checkbox in the same way.
            rrgbLetterContain.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
        End If
    End Sub

    Private Sub rrrbPasswordExpirationAfter_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrrbPasswordExpirationAfter.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            rrsePasswordExpirationAfter.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' IIf evaluates both branches, so the Current cast and field read run even when
            ' toggling off. Switching on restores the stored day count rather than keeping what
            ' was typed before; switching off writes 0.
            rrsePasswordExpirationAfter.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IMAXIMUM_PASSWORD_AGE_DAYS, 0)
        End If
    End Sub

    ''' <summary>
    ''' Choosing the day-of-month radio drives three things: the day and month-interval editors,
    ''' their values from the current record, and whether the computed next-change date is shown.
    ''' </summary>
    Private Sub rrrbPasswordExpirationAtCertainDayOfMonth_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrrbPasswordExpirationAtCertainDayOfMonth.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then

            rrsePasswordExpirationAtCertainDayOfMonth.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            rrsePasswordExpirationAtCertainDayOfMonth.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, 0)
            rrsePasswordExpirationEvery.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            rrsePasswordExpirationEvery.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IMAXIMUM_PASSWORD_AGE_MONTH, 0)

            rrlNextPasswordChange.Visible = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            rrdtpNextPasswordChange.Visible = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)

            ' Example: the day editor holds 15, the interval editor holds 3, and today is in month
            ' 3; the date first becomes day 15 of month 3, then DateAdd moves it to day 15 of
            ' month 6. A day of 0 leaves the picker as it was. A day beyond the current month's
            ' length makes the DateTime constructor throw.
            If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                If rrsePasswordExpirationAtCertainDayOfMonth.Value > 0 Then
                    rrdtpNextPasswordChange.Value = New DateTime(Date.Now.Year, Date.Now.Month, Convert.ToInt32(rrsePasswordExpirationAtCertainDayOfMonth.Value))
                    rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(rrsePasswordExpirationEvery.Value), rrdtpNextPasswordChange.Value)
                End If
            Else
                ' Clearing the picker when the option is off matters because R_Saving reads this
                ' value only for the day-of-month option.
                rrdtpNextPasswordChange.SetToNullValue()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The same enable-and-reload pattern applies to the remaining checkboxes, each tied to one DTO
    ''' field.
    ''' </summary>
    Private Sub rrcbMinimumPasswordLength_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbMinimumPasswordLength.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then

            rrseMinimumPasswordLength.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' _IMINIMUM_PASSWORD_LENGTH is restored on, 0 when off.
            rrseMinimumPasswordLength.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IMINIMUM_PASSWORD_LENGTH, 0)
        End If
    End Sub

    Private Sub rrcbYouCanChangeYourPasswordAfter_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbYouCanChangeYourPasswordAfter.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            rrseYouCanChangeYourPasswordAfter.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' _IMINIMUM_PASSWORD_AGE is restored on, 0 when off.
            rrseYouCanChangeYourPasswordAfter.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IMINIMUM_PASSWORD_AGE, 0)
        End If
    End Sub

    Private Sub rrcbEnforcePasswordHistoryFor_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbEnforcePasswordHistoryFor.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            rrseEnforcePasswordHistoryFor.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' _IENFORCE_PASSWORD_HISTORY is restored on, 0 when off.
            rrseEnforcePasswordHistoryFor.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IENFORCE_PASSWORD_HISTORY, 0)
        End If
    End Sub

    Private Sub rrcbDurationForLockout_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbDurationForLockout.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            rrseDurationForLockout.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' _IACCOUNT_LOCKOUT_DURATION is restored on, 0 when off.
            rrseDurationForLockout.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IACCOUNT_LOCKOUT_DURATION, 0)
        End If
    End Sub

    Private Sub rrcbWillBeLockedAfter_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbWillBeLockedAfter.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            rrseWillBeLockedAfter.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' _IACCOUNT_LOCKOUT_THRESHOLD is restored on, 0 when off.
            rrseWillBeLockedAfter.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IACCOUNT_LOCKOUT_THRESHOLD, 0)
        End If
    End Sub

    Private Sub rrcbInvalidLogonCountWillBeRessetedAfter_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rrcbInvalidLogonCountWillBeRessetedAfter.ToggleStateChanged
        If rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Add OrElse
           rcCompanyExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.Edit Then
            rrseInvalidLogonCountWillBeResettedAfter.Enabled = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, True, False)
            ' _IRESET_ACCOUNT_LOCKOUT_THRESHOLD is restored on, 0 when off.
            rrseInvalidLogonCountWillBeResettedAfter.Value = IIf(args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On, CType(bsCompanyExceptionSecurityPolicy.Current, GST0210DTO)._IRESET_ACCOUNT_LOCKOUT_THRESHOLD, 0)
        End If
    End Sub

#End Region

#End Region

#Region "R_INIT"

    ''' <summary>
    ''' Runs when the form is opened from its master. It fills the company source and loads the grid
    ''' in one service session.
    ''' </summary>
    Private Sub GST0210_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        Dim lcService As GST0210ServiceRef.GST0210ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GST0210ServiceRef.IGST0210Service, GST0210ServiceRef.GST0210ServiceClient)(e_ServiceClientType.ClientService, C_ServiceName)
        Dim lcResult As R_Exception = New R_Exception

        Try
            ' bsCompany gets the whole company list from the service.
            bsCompany.DataSource = lcService.svcGetCompanyList()

            Dim loDto As New GST0210ServiceRef.GST0210DTO
            ' An empty DTO is passed as the refresh argument, so no field narrows the grid load.
            R_RadGridView1.R_RefreshGrid(loDto)

        Catch ex As Exception
            lcResult.Add(ex)
        Finally
            ' Closing in Finally releases the client whether or not a call failed; errors are held
            ' in lcResult until afterwards.
            lcService.Close()
        End Try

        ' Throws only if something was added, so a clean load returns normally.
        lcResult.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Conductor"

    ''' <summary>
    ''' The grid binds to the same DTO object the conductor holds, with no copy or conversion.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles rcCompanyExceptionSecurityPolicy.R_ConvertToGridEntity
        poGridEntity = poEntity
    End Sub

    ''' <summary>
    ''' The radio pair and date are set only in Normal and Edit modes; in Add mode, or for an option
    ''' value other than the two handled strings, the controls keep their current state.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcCompanyExceptionSecurityPolicy.R_Display
        If poEntity IsNot Nothing Then

            If peMode = R_Conductor.e_Mode.Normal OrElse peMode = R_Conductor.e_Mode.Edit Then
                Dim loEntity As GST0210DTO = CType(poEntity, GST0210DTO)

                If loEntity._CMAXIMUM_PASSWORD_AGE_OPTION = "days" Then
                    rrrbPasswordExpirationAfter.IsChecked = True
                    rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = False
                    rrlNextPasswordChange.Visible = False
                    rrdtpNextPasswordChange.Visible = False
                    ' The picker is hidden and cleared for the days option, so a date left from an
                    ' earlier record does not show.
                    rrdtpNextPasswordChange.SetToNullValue()

                Else
                    If loEntity._CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth" Then
                        rrrbPasswordExpirationAfter.IsChecked = False
                        rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = True

                        rrlNextPasswordChange.Visible = True
                        rrdtpNextPasswordChange.Visible = True
                        ' The stored effective date is read as yyyyMMdd, with characters 0–3 as
                        ' the year, 4–5 as the month and 6–7 as the day. A string shorter than
                        ' eight characters makes Substring throw.
                        rrdtpNextPasswordChange.Value = New DateTime(CInt(loEntity._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(0, 4)),
                                                                     CInt(loEntity._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(4, 2)),
                                                                     CInt(loEntity._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(6, 2)))


                    End If
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the radio choice back into the entity before the conductor saves. The numeric fields
    ''' are not set here.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcCompanyExceptionSecurityPolicy.R_Saving
        If peMode = R_Conductor.e_Mode.Add OrElse peMode = R_Conductor.e_Mode.Edit Then
            Dim loEntity As GST0210DTO = CType(poEntity, GST0210DTO)

            If rrrbPasswordExpirationAfter.IsChecked = True Then
                loEntity._CMAXIMUM_PASSWORD_AGE_OPTION = "days"
                ' The days option keeps no effective date, so the date is blanked.
                loEntity._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = ""
            Else
                ' If neither radio is checked, the option and date keep whatever the entity
                ' already held.
                If rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = True Then
                    loEntity._CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth"
                    ' Written as yyyyMMdd so R_Display can parse it back by position.
                    loEntity._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = rrdtpNextPasswordChange.Value.ToString("yyyyMMdd")

                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletes through a client used only for this call. A service failure is rethrown after Close,
    ''' so the conductor sees the error.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_ServiceDelete(poEntity As Object) Handles rcCompanyExceptionSecurityPolicy.R_ServiceDelete
        Dim lcService As GST0210ServiceRef.GST0210ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GST0210ServiceRef.IGST0210Service, GST0210ServiceRef.GST0210ServiceClient)(e_ServiceClientType.ClientService, C_ServiceName)
        Dim lcResult As R_Exception = New R_Exception

        Try
            lcService.Svc_R_Delete(CType(poEntity, GST0210DTO))
        Catch ex As Exception
            lcResult.Add(ex)
        Finally
            lcService.Close()
        End Try

        lcResult.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The record the service returns replaces the entity the conductor passed in, and that
    ''' returned record is what R_Display then shows.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles rcCompanyExceptionSecurityPolicy.R_ServiceGetRecord
        Dim lcService As GST0210ServiceRef.GST0210ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GST0210ServiceRef.IGST0210Service, GST0210ServiceRef.GST0210ServiceClient)(e_ServiceClientType.ClientService, C_ServiceName)
        Dim lcResult As R_Exception = New R_Exception

        Try
            poEntityResult = lcService.Svc_R_GetRecord(CType(poEntity, GST0210DTO))
        Catch ex As Exception
            lcResult.Add(ex)
        Finally
            lcService.Close()
        End Try

        lcResult.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The conductor mode is passed through so the service can tell an insert from an update. The
    ''' service's returned entity becomes the conductor's result.
    ''' </summary>
    Private Sub rcCompanyExceptionSecurityPolicy_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles rcCompanyExceptionSecurityPolicy.R_ServiceSave
        Dim lcService As GST0210ServiceRef.GST0210ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GST0210ServiceRef.IGST0210Service, GST0210ServiceRef.GST0210ServiceClient)(e_ServiceClientType.ClientService, C_ServiceName)
        Dim lcResult As R_Exception = New R_Exception

        Try
            poEntityResult = lcService.Svc_R_Save(CType(poEntity, GST0210DTO), peMode)
        Catch ex As Exception
            lcResult.Add(ex)
        Finally
            lcService.Close()
        End Try

        lcResult.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reports success for every lock and unlock request without calling the service, so editing
    ''' never waits on a record lock.
    ''' </summary>
    Private Sub GST0210_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        plSuccessLockUnlock = True
    End Sub

#End Region

End Class
