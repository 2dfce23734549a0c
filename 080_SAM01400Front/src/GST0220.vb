' Maintains per-user exceptions to the password security policy on a form driven by the
' rcUserExceptionSecurityPolicy conductor and the R_RadGridView1 grid. On initialisation the user
' list is loaded into bsUser and the grid is refreshed from the service. The conductor's get, save
' and delete events each open a fresh client for the GST0220 service and pass failures on through
' R_Exception. The Display and Saving handlers translate the DTO's password-age option string to
' and from two radio buttons, and the SetAdd and SetEdit handlers enable the expiration controls
' only when the conductor allows editing and the matching checkbox or radio is on. Toggle and
' value-change handlers act only in ADD or EDIT mode: they refill spinners from the current DTO
' and recompute the next password change date.
Imports R_Common
Imports R_FrontEnd
Imports SAM01400Front.GST0220ServiceRef
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class GST0220

    ''' <summary>
    ''' Relative service path that every service call in this class passes to
    ''' R_ServiceClientWrapper.
    ''' </summary>
    Private C_ServiceName As String = "SAM01400Service/GST0220Service/GST0220Service.svc"


    ''' <summary>
    ''' Each control's state reduces to "its checkbox or radio is On AndAlso plEnable", so when the
    ''' conductor disables editing every expiration control is disabled whatever the toggles show.
    ''' The every-N-months spinner follows the day-of-month radio, because both belong to that
    ''' option.
    ''' </summary>
    Private Sub rcUserExceptionSecurityPolicy_R_SetEdit(ByVal plEnable As Boolean) Handles rcUserExceptionSecurityPolicy.R_SetEdit
        rrgbPasswordExpirationOption.Enabled = If(CBool(If(Me.rrcbPasswordExpiration.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
        Me.rrsePasswordExpirationAfter.Enabled = If(CBool(If(Me.rrrbPasswordExpirationAfter.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = If(CBool(If(Me.rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
        Me.rrsePasswordExpirationEvery.Enabled = If(CBool(If(Me.rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)

    End Sub

    ''' <summary>
    ''' Applies the same enable rules as the edit handler, so a new record starts with the controls
    ''' matching the toggles currently shown.
    ''' </summary>
    Private Sub rcUserExceptionSecurityPolicy_R_SetAdd(ByVal plEnable As Boolean) Handles rcUserExceptionSecurityPolicy.R_SetAdd
        rrgbPasswordExpirationOption.Enabled = If(CBool(If(Me.rrcbPasswordExpiration.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
        Me.rrsePasswordExpirationAfter.Enabled = If(CBool(If(Me.rrrbPasswordExpirationAfter.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = If(CBool(If(Me.rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
        Me.rrsePasswordExpirationEvery.Enabled = If(CBool(If(Me.rrrbPasswordExpirationAtCertainDayOfMonth.ToggleState = Enumerations.ToggleState.On, True, False)) = True AndAlso CBool(plEnable) = True, True, False)
    End Sub

    Private Sub rcUserExceptionSecurityPolicy_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcUserExceptionSecurityPolicy.R_Display
        Dim loTempResult As GST0220DTO

        If poEntity IsNot Nothing Then
            ' The second operand is always true, so the mapping runs in every conductor mode, not
            ' only NORMAL.
            If peMode = R_Conductor.e_Mode.NORMAL OrElse 1 = 1 Then
                loTempResult = DirectCast(poEntity, GST0220DTO)
                ' "days" selects the after-N-days option and hides and clears the next-change
                ' date. "daysofmonth" selects the day-of-month option and shows the date. Any
                ' other value leaves the radios as they were.
                If loTempResult._CMAXIMUM_PASSWORD_AGE_OPTION = "days" Then
                    Me.rrrbPasswordExpirationAfter.IsChecked = True
                    Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = False
                    Me.rrlNextPasswordChange.Visible = False
                    Me.rrdtpNextPasswordChange.Visible = False
                    Me.rrdtpNextPasswordChange.SetToNullValue()
                ElseIf loTempResult._CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth" Then
                    Me.rrrbPasswordExpirationAfter.IsChecked = False
                    Me.rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked = True
                    Me.rrlNextPasswordChange.Visible = True
                    Me.rrdtpNextPasswordChange.Visible = True
                    ' The effective date is stored as an eight-character yyyyMMdd string:
                    ' characters 0-3 give the year, 4-5 the month and 6-7 the day. A shorter or
                    ' non-numeric string makes Substring or the Integer conversion throw.
                    Me.rrdtpNextPasswordChange.Value = New DateTime(CType((loTempResult._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(0, 4)), Integer), CType((loTempResult._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(4, 2)), Integer), CType((loTempResult._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE.Substring(6, 2)), Integer))
                End If
                loTempResult = Nothing

            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the UI choice into the DTO that the conductor then hands to R_ServiceSave. The cast
    ''' object is modified in place, so poEntity itself carries the changes.
    ''' </summary>
    Private Sub rcUserExceptionSecurityPolicy_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcUserExceptionSecurityPolicy.R_Saving
        Dim loTempResult As GST0220DTO

        Select Case peMode
            Case R_Conductor.e_Mode.ADD, R_Conductor.e_Mode.EDIT

                loTempResult = DirectCast(poEntity, GST0220DTO)

                ' When neither radio is checked, the option and effective-date fields keep their
                ' previous values. The days option blanks the effective date, so only the
                ' day-of-month option carries one, in the same yyyyMMdd form that R_Display
                ' parses.
                If rrrbPasswordExpirationAfter.IsChecked Then
                    loTempResult._CMAXIMUM_PASSWORD_AGE_OPTION = "days"
                    loTempResult._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = ""
                ElseIf rrrbPasswordExpirationAtCertainDayOfMonth.IsChecked Then
                    loTempResult._CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth"
                    loTempResult._CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = rrdtpNextPasswordChange.Value.ToString("yyyyMMdd")
                End If

                loTempResult = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Returns the whole exception list from the service. poEntity is never read, so any refresh
    ''' parameter works.
    ''' </summary>
    Private Sub R_RadGridView1_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles R_RadGridView1.R_ServiceGetListRecord
        Dim loGST0220ServiceClient As GST0220ServiceClient
        Dim loEx As R_Exception
        Dim Result As List(Of GST0220DTO)

        loGST0220ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0220Service, GST0220ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        loEx = New R_Exception
        Result = New List(Of GST0220DTO)

        ' Failures are gathered into loEx and thrown after the Try, so the framework receives them
        ' as an R_Exception.
        Try
            poListEntityResult = loGST0220ServiceClient.svcGetUserExceptionList()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Loads the users into bsUser first, then refreshes the grid with a blank DTO as its
    ''' parameter.
    ''' </summary>
    Private Sub GST0220_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loGST0220ServiceClient As GST0220ServiceClient
        Dim loEx As R_Exception
        Dim Result As GST0220DTO

        loGST0220ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0220Service, GST0220ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        loEx = New R_Exception

        Try
            bsUser.DataSource = loGST0220ServiceClient.svcGetUserList()
            Result = New GST0220DTO
            R_RadGridView1.R_RefreshGrid(Result)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub rcUserExceptionSecurityPolicy_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles rcUserExceptionSecurityPolicy.R_ConvertToGridEntity
        ' The grid row and the conductor share one DTO object, with no conversion.
        poGridEntity = poEntity
    End Sub

    Private Sub rcUserExceptionSecurityPolicy_R_ServiceDelete(poEntity As Object) Handles rcUserExceptionSecurityPolicy.R_ServiceDelete
        Dim loGST0220ServiceClient As GST0220ServiceClient
        Dim loEx As R_Exception

        loGST0220ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0220Service, GST0220ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        loEx = New R_Exception

        Try
            loGST0220ServiceClient.Svc_R_Delete(DirectCast(poEntity, GST0220DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub rcUserExceptionSecurityPolicy_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles rcUserExceptionSecurityPolicy.R_ServiceGetRecord
        Dim loGST0220ServiceClient As GST0220ServiceClient
        Dim loEx As R_Exception

        loGST0220ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0220Service, GST0220ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        loEx = New R_Exception

        Try
            poEntityResult = loGST0220ServiceClient.Svc_R_GetRecord(DirectCast(poEntity, GST0220DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub rcUserExceptionSecurityPolicy_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles rcUserExceptionSecurityPolicy.R_ServiceSave
        Dim loGST0220ServiceClient As GST0220ServiceClient
        Dim loEx As R_Exception

        loGST0220ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0220Service, GST0220ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        loEx = New R_Exception

        Try
            poEntityResult = loGST0220ServiceClient.Svc_R_Save(DirectCast(poEntity, GST0220DTO), peMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub GST0220_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        ' Reports success without calling any service, so lock and unlock never block editing.
        plSuccessLockUnlock = True
    End Sub

    Private Sub rcUserExceptionSecurityPolicy_R_SetOther(plEnable As Boolean) Handles rcUserExceptionSecurityPolicy.R_SetOther
        ' Enables or disables the grid together with the conductor's other controls, following
        ' plEnable.
        R_RadGridView1.Enabled = plEnable
    End Sub

    ''' <summary>
    ''' Recomputes the next change date as the chosen day in the current year and month, then moves
    ''' it forward by the every-N-months value. For example, day 10 with every 3 gives the 10th of
    ''' the month three months ahead. A day past the current month's length, such as 31 in a 30-day
    ''' month, makes the DateTime constructor throw. That error is caught and shown instead of
    ''' propagating.
    ''' </summary>
    Private Sub rrsePasswordExpirationAtCertainDayOfMonth_ValueChanged(sender As Object, e As EventArgs) Handles rrsePasswordExpirationAtCertainDayOfMonth.ValueChanged
        Dim loEx As New R_Exception

        Try
            If rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.ADD OrElse rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.EDIT Then
                ' A zero day means the option is off or unset, so the date is left untouched.
                If rrsePasswordExpirationAtCertainDayOfMonth.Value > 0 Then
                    Me.rrdtpNextPasswordChange.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(Me.rrsePasswordExpirationAtCertainDayOfMonth.Value))
                    Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(Me.rrsePasswordExpirationEvery.Value), Me.rrdtpNextPasswordChange.Value)
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same computation as the day-of-month handler, so changing either spinner keeps the
    ''' date in step.
    ''' </summary>
    Private Sub rrsePasswordExpirationEvery_ValueChanged(sender As Object, e As EventArgs) Handles rrsePasswordExpirationEvery.ValueChanged
        Dim loEx As New R_Exception

        Try
            If rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.ADD OrElse rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.EDIT Then
                If rrsePasswordExpirationAtCertainDayOfMonth.Value > 0 Then
                    Me.rrdtpNextPasswordChange.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(Me.rrsePasswordExpirationAtCertainDayOfMonth.Value))
                    Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(Me.rrsePasswordExpirationEvery.Value), Me.rrdtpNextPasswordChange.Value)
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Outside ADD or EDIT this handler does nothing, so radio changes made by R_Display in NORMAL
    ''' mode leave the spinners alone.
    ''' </summary>
    Private Sub rrrbPasswordExpirationAfter_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rrrbPasswordExpirationAfter.ToggleStateChanged
        If rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.ADD OrElse rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.EDIT Then
            Me.rrsePasswordExpirationAfter.Enabled = If(args.ToggleState = Enumerations.ToggleState.On, True, False)
            ' IIf evaluates both branches, so bsUserExceptionSecurityPolicy.Current is cast and
            ' read even when the radio turns off. Turning it on restores the stored day count, and
            ' turning it off resets the spinner to 0.
            Me.rrsePasswordExpirationAfter.Value = CDec(IIf(args.ToggleState = Enumerations.ToggleState.On, DirectCast(Me.bsUserExceptionSecurityPolicy.Current, GST0220DTO)._IMAXIMUM_PASSWORD_AGE_DAYS, 0))
        End If
    End Sub

    Private Sub rrcbPasswordExpiration_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rrcbPasswordExpiration.ToggleStateChanged
        If rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.ADD OrElse rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.EDIT Then
            Me.rrgbPasswordExpirationOption.Enabled = If(args.ToggleState = Enumerations.ToggleState.On, True, False)
            ' Turning the master checkbox on or off also reloads or zeroes the after-days spinner,
            ' but leaves the day-of-month spinners as they are.
            Me.rrsePasswordExpirationAfter.Value = CDec(IIf(args.ToggleState = Enumerations.ToggleState.On, DirectCast(Me.bsUserExceptionSecurityPolicy.Current, GST0220DTO)._IMAXIMUM_PASSWORD_AGE_DAYS, 0))
        End If
    End Sub

    Private Sub rrrbPasswordExpirationAtCertainDayOfMonth_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rrrbPasswordExpirationAtCertainDayOfMonth.ToggleStateChanged
        Dim loEx As New R_Exception

        Try
            If rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.ADD OrElse rcUserExceptionSecurityPolicy.R_Mode = R_Conductor.e_Mode.EDIT Then
                Me.rrsePasswordExpirationAtCertainDayOfMonth.Enabled = If(args.ToggleState = Enumerations.ToggleState.On, True, False)
                ' Loads the day of month and the month interval from the current DTO when the
                ' radio turns on, or zeroes both when it turns off.
                Me.rrsePasswordExpirationAtCertainDayOfMonth.Value = CDec(IIf(args.ToggleState = Enumerations.ToggleState.On, DirectCast(Me.bsUserExceptionSecurityPolicy.Current, GST0220DTO)._IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, 0))
                Me.rrsePasswordExpirationEvery.Enabled = If(args.ToggleState = Enumerations.ToggleState.On, True, False)
                Me.rrsePasswordExpirationEvery.Value = CDec(IIf(args.ToggleState = Enumerations.ToggleState.On, DirectCast(Me.bsUserExceptionSecurityPolicy.Current, GST0220DTO)._IMAXIMUM_PASSWORD_AGE_MONTH, 0))
                Me.rrlNextPasswordChange.Visible = If(args.ToggleState = Enumerations.ToggleState.On, True, False)
                Me.rrdtpNextPasswordChange.Visible = If(args.ToggleState = Enumerations.ToggleState.On, True, False)
                ' Recomputes the date here from the values just loaded, using the same rule as the
                ' spinner handlers. Turning the option off clears the date instead.
                If args.ToggleState = Enumerations.ToggleState.On Then
                    If Me.rrsePasswordExpirationAtCertainDayOfMonth.Value > 0 Then
                        Me.rrdtpNextPasswordChange.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, Convert.ToInt32(Me.rrsePasswordExpirationAtCertainDayOfMonth.Value))
                        Me.rrdtpNextPasswordChange.Value = DateAdd(DateInterval.Month, Convert.ToDouble(Me.rrsePasswordExpirationEvery.Value), Me.rrdtpNextPasswordChange.Value)
                    End If
                Else
                    Me.rrdtpNextPasswordChange.SetToNullValue()
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors, such as a day that the current month does not have, are displayed on the form
        ' rather than thrown.
        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If
    End Sub
End Class
