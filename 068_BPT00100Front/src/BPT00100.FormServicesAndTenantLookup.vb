' Handles the form-conductor events for a record whose dates and times travel to the service as
' strings. Before saving, it stamps company, user, language and property onto the record and
' formats Date fields into their string twins. The get, save and delete handlers call the BPT00100
' service and parse returned strings back into Date fields, using Date.MinValue as the "no date"
' marker in both directions. Validation collects every missing-field message before cancelling.
' Choosing a property detail in Add mode loads a reference number and default terms. The tenant
' lookup passes the selected property out and writes the chosen tenant back into the current
' record.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports BIMASAKTI_LookUp
Imports BPT00100Front.BPT00100ServiceRef

Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class BPT00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Runs before the save service call and prepares the entity that conForm_R_ServiceSave later
    ''' sends. It fills context fields and the property from cmbProperty, attaches the detail rows,
    ''' and turns each Date-typed field into the string field the service reads.
    ''' </summary>
    Private Sub conForm_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conForm.R_Saving
        Dim loData As BPT00100DTO

        loData = CType(poEntity, BPT00100DTO)

        With loData
            ._CCOMPANY_ID = gcCompanyId
            ._CPROPERTY_ID = CType(cmbProperty.SelectedValue, String)

            ._CUSER_ID = gcUserId
            ._CLANG_ID = gcLanguageId

            ' The header carries the detail grid's current list, so the service receives header
            ' and rows in one call.
            ._ODataGridDetailList = bsGridDetail.List

            ' Date.MinValue means "no date" and is sent as an empty string instead of being
            ' formatted; the get-record and save handlers map blank strings back to Date.MinValue,
            ' keeping the round trip consistent.
            If ._DREFERENCE_DATE = Date.MinValue Then
                ._CREFERENCE_DATE = ""
            Else
                ._CREFERENCE_DATE = Common.setStringFromDateTime(._DREFERENCE_DATE, DateTimeFormat.DateOnly)
            End If

            If ._DWORK_SCH_DATE_FROM = Date.MinValue Then
                ._CWORK_SCH_DATE_FROM = ""
            Else
                ._CWORK_SCH_DATE_FROM = Common.setStringFromDateTime(._DWORK_SCH_DATE_FROM, DateTimeFormat.DateOnly)
            End If

            If ._DWORK_SCH_DATE_TO = Date.MinValue Then
                ._CWORK_SCH_DATE_TO = ""
            Else
                ._CWORK_SCH_DATE_TO = Common.setStringFromDateTime(._DWORK_SCH_DATE_TO, DateTimeFormat.DateOnly)
            End If

            ' The time fields are reformatted in place from their own string values. In VB,
            ' comparing a String to Nothing with = is also true for "", so both null and empty
            ' become "". Any other value is parsed with CDate and rewritten in time-only format.
            If ._CWORK_SCH_TIME_FROM = Nothing Then
                ._CWORK_SCH_TIME_FROM = ""
            Else
                ._CWORK_SCH_TIME_FROM = Common.setStringFromDateTime(CDate(._CWORK_SCH_TIME_FROM), DateTimeFormat.TimeOnly)
            End If

            If ._CWORK_SCH_TIME_TO = Nothing Then
                ._CWORK_SCH_TIME_TO = ""
            Else
                ._CWORK_SCH_TIME_TO = Common.setStringFromDateTime(CDate(._CWORK_SCH_TIME_TO), DateTimeFormat.TimeOnly)
            End If

            ' New records start with transaction status "00"; edits keep whatever status the
            ' record already carries.
            If peMode = R_Conductor.e_Mode.Add Then
                ._CTRANSACTION_STATUS = "00"
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills the same context fields and date strings as the saving step, but not the property,
    ''' then calls Svc_R_Delete. Time strings here are built from the Date-typed time fields rather
    ''' than from the string fields. Failures are collected instead of thrown at once, so the client
    ''' is released first.
    ''' </summary>
    Private Sub conForm_R_ServiceDelete(ByVal poEntity As Object) Handles conForm.R_ServiceDelete
        Dim loRtn As BPT00100DTO
        Dim loEx As R_Exception
        Dim loServices As BPT00100ServiceRef.BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00100ServiceRef.IBPT00100Service, BPT00100ServiceRef.BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)

        loEx = New R_Exception
        loRtn = CType(poEntity, BPT00100DTO)
        Try
            With loRtn
                ._CCOMPANY_ID = gcCompanyId
                ._CUSER_ID = gcUserId
                ._CLANG_ID = gcLanguageId

                ._ODataGridDetailList = bsGridDetail.List

                If ._DREFERENCE_DATE = Date.MinValue Then
                    ._CREFERENCE_DATE = ""
                Else
                    ._CREFERENCE_DATE = Common.setStringFromDateTime(._DREFERENCE_DATE, DateTimeFormat.DateOnly)
                End If

                If ._DWORK_SCH_DATE_FROM = Date.MinValue Then
                    ._CWORK_SCH_DATE_FROM = ""
                Else
                    ._CWORK_SCH_DATE_FROM = Common.setStringFromDateTime(._DWORK_SCH_DATE_FROM, DateTimeFormat.DateOnly)
                End If

                If ._DWORK_SCH_DATE_TO = Date.MinValue Then
                    ._CWORK_SCH_DATE_TO = ""
                Else
                    ._CWORK_SCH_DATE_TO = Common.setStringFromDateTime(._DWORK_SCH_DATE_TO, DateTimeFormat.DateOnly)
                End If

                If ._DWORK_SCH_TIME_FROM = Date.MinValue Then
                    ._CWORK_SCH_TIME_FROM = ""
                Else
                    ._CWORK_SCH_TIME_FROM = Common.setStringFromDateTime(._DWORK_SCH_TIME_FROM, DateTimeFormat.TimeOnly)
                End If

                If ._DWORK_SCH_TIME_TO = Date.MinValue Then
                    ._CWORK_SCH_TIME_TO = ""
                Else
                    ._CWORK_SCH_TIME_TO = Common.setStringFromDateTime(._DWORK_SCH_TIME_TO, DateTimeFormat.TimeOnly)
                End If
            End With
            loServices.Svc_R_Delete(loRtn)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs on success and failure alike, so the service client is handed to closeClient
            ' before any error propagates.
            closeClient(loServices)
        End Try
        ' Errors gathered during the call are raised only after cleanup, so the conductor sees
        ' them as a failed delete.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fetches the full record for the key in poEntity and converts every returned string date and
    ''' time into its Date field. Each non-blank string is parsed, and a blank one becomes
    ''' Date.MinValue, the same marker the saving step checks. A Nothing result is passed through as
    ''' poEntityResult without conversion.
    ''' </summary>
    Private Sub conForm_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles conForm.R_ServiceGetRecord
        Dim loService As BPT00100ServiceRef.BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00100ServiceRef.IBPT00100Service, BPT00100ServiceRef.BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As New R_Exception
        Dim loResult As BPT00100DTO
        Dim loReturnResult As BPT00100DTO

        loResult = CType(poEntity, BPT00100DTO)
        Try
            'Call Service
            loReturnResult = loService.Svc_R_GetRecord(loResult)
            If loReturnResult IsNot Nothing Then
                With loReturnResult
                    If String.IsNullOrWhiteSpace(._CREFERENCE_DATE) = False Then
                        ._DREFERENCE_DATE = Common.setDateTimeFromString(._CREFERENCE_DATE).Value
                    Else
                        ._DREFERENCE_DATE = Date.MinValue
                    End If

                    If String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_FROM) = False Then
                        ._DWORK_SCH_DATE_FROM = Common.setDateTimeFromString(._CWORK_SCH_DATE_FROM).Value
                    Else
                        ._DWORK_SCH_DATE_FROM = Date.MinValue
                    End If

                    If String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_TO) = False Then
                        ._DWORK_SCH_DATE_TO = Common.setDateTimeFromString(._CWORK_SCH_DATE_TO).Value
                    Else
                        ._DWORK_SCH_DATE_TO = Date.MinValue
                    End If

                    If String.IsNullOrWhiteSpace(._CWORK_SCH_TIME_FROM) = False Then
                        ._DWORK_SCH_TIME_FROM = Common.setDateTimeFromString(._CWORK_SCH_TIME_FROM).Value
                    Else
                        ._DWORK_SCH_TIME_FROM = Date.MinValue
                    End If

                    If String.IsNullOrWhiteSpace(._CWORK_SCH_TIME_TO) = False Then
                        ._DWORK_SCH_TIME_TO = Common.setDateTimeFromString(._CWORK_SCH_TIME_TO).Value
                    Else
                        ._DWORK_SCH_TIME_TO = Date.MinValue
                    End If
                End With
            End If

            ' Closing before assigning the result means the Finally block only has to close the
            ' client when the call or conversion failed part way.
            loService.Close()

            poEntityResult = loReturnResult
        Catch ex As FaultException(Of R_ServiceExceptions)
            'Handling Exception jika ada Specific Exception
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            'Handling selain Specific Exception
            loEx.Add(ex)
        Catch ex As Exception
            ' Typed service faults contribute their inner exception list, other faults and errors
            ' are added whole, and all are raised together after the Finally.
            loEx.Add(ex)
        Finally
            ' Close is skipped when the client is already closed, so the early Close after a
            ' successful call is not repeated.
            If loService IsNot Nothing Then
                If loService.State <> CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends the prepared entity with the conductor mode and returns the saved record as
    ''' poEntityResult. Only the reference date and the two schedule dates are parsed back into Date
    ''' fields here; the time Date fields are left as the service returned them.
    ''' </summary>
    Private Sub conForm_R_ServiceSave(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conForm.R_ServiceSave
        Dim loService As BPT00100ServiceRef.BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00100ServiceRef.IBPT00100Service, BPT00100ServiceRef.BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        ' This initial instance is replaced by whatever Svc_R_Save returns, including Nothing.
        Dim loReturnResult As New BPT00100DTO
        Dim loEx As New R_Exception
        Dim loResult As BPT00100DTO

        loResult = CType(poEntity, BPT00100DTO)
        Try
            'Call Service
            loReturnResult = loService.Svc_R_Save(loResult, peMode)
            loService.Close()

            If loReturnResult IsNot Nothing Then
                With loReturnResult
                    If String.IsNullOrWhiteSpace(._CREFERENCE_DATE) = False Then
                        ._DREFERENCE_DATE = Common.setDateTimeFromString(._CREFERENCE_DATE).Value
                    Else
                        ._DREFERENCE_DATE = Date.MinValue
                    End If

                    If String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_FROM) = False Then
                        ._DWORK_SCH_DATE_FROM = Common.setDateTimeFromString(._CWORK_SCH_DATE_FROM).Value
                    Else
                        ._DWORK_SCH_DATE_FROM = Date.MinValue
                    End If

                    If String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_TO) = False Then
                        ._DWORK_SCH_DATE_TO = Common.setDateTimeFromString(._CWORK_SCH_DATE_TO).Value
                    Else
                        ._DWORK_SCH_DATE_TO = Date.MinValue
                    End If
                End With
            End If

            poEntityResult = loReturnResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            'Handling Exception jika ada Specific Exception
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            'Handling selain Specific Exception
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try

        ' Errors are raised only when at least one was collected, so a successful save returns
        ' normally.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Checks each required value in turn and adds its own message code, so the user sees every
    ''' problem at once. Focus moves only for the first failure, because each later check finds loEx
    ''' already holding an error. For example, if the reference number and tenant are both blank,
    ''' txtReferenceNo gets focus and both PS002 and PS005 are reported. Dates and times are read
    ''' from the pickers, not the entity.
    ''' </summary>
    Private Sub conForm_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conForm.R_Validation

        Dim loEx As New R_Exception
        Dim loData As BPT00100DTO

        loData = CType(poEntity, BPT00100DTO)

        Try
            With loData
                ' The failure message refers to the property, but focus goes to cmbPropertyDetail,
                ' the control used for the property in this form.
                If String.IsNullOrWhiteSpace(._CPROPERTY_ID) Then
                    If loEx.Haserror = False Then
                        cmbPropertyDetail.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS001", Nothing, ""))
                End If


                If String.IsNullOrWhiteSpace(._CREFERENCE_NO) Then
                    If loEx.Haserror = False Then
                        txtReferenceNo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS002", Nothing, ""))
                End If

                If dtpReferenceDate.Value = Nothing Then
                    If loEx.Haserror = False Then
                        dtpReferenceDate.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS003", Nothing, ""))
                End If

                ' Unit type has no focus step, so a missing unit adds PS004 but never moves the
                ' cursor, even when it is the first failure.
                If String.IsNullOrWhiteSpace(._CUNIT_TYPE) Then
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS004", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CTENANT_ID) Then
                    If loEx.Haserror = False Then
                        txtTenant.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS005", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CPIC_NAME) Then
                    If loEx.Haserror = False Then
                        txtPICName.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS006", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CPHONE_NO) Then
                    If loEx.Haserror = False Then
                        txtPhoneNo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS007", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CTERMCONDITION) Then
                    If loEx.Haserror = False Then
                        txtTermCondition.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS008", Nothing, ""))
                End If

                If dtpWorkSchDateFrom.Value = Nothing Then
                    If loEx.Haserror = False Then
                        dtpWorkSchDateFrom.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS009", Nothing, ""))
                End If

                If dtpWorkSchDateTo.Value = Nothing Then
                    If loEx.Haserror = False Then
                        dtpWorkSchDateTo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS010", Nothing, ""))
                End If

                ' Time pickers are tested with Is Nothing, so an unset time is detected as a
                ' missing reference rather than compared as a date value.
                If dtpWorkSchTimeFrom.Value Is Nothing Then
                    If loEx.Haserror = False Then
                        dtpWorkSchTimeFrom.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                End If

                If dtpWorkSchTimeTo.Value Is Nothing Then
                    If loEx.Haserror = False Then
                        dtpWorkSchTimeTo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS012", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CVENDOR_NAME) Then
                    If loEx.Haserror = False Then
                        txtVendorName.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS013", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CVENDOR_PIC) Then
                    If loEx.Haserror = False Then
                        txtVendorPIC.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS014", Nothing, ""))
                End If

                If String.IsNullOrWhiteSpace(._CVENDOR_PHONE_NO) Then
                    If loEx.Haserror = False Then
                        txtVendorPhoneNo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS015", Nothing, ""))
                End If
            End With

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Setting plCancel stops the conductor from continuing the save, and the collected
        ' messages are then thrown for display.
        If loEx.Haserror Then
            plCancel = True
        End If

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Only in Add mode and only when an item is really selected, this requests a reference number
    ''' for the current property. If the service returns a blank number the user must type one;
    ''' otherwise the field is filled and locked. It then loads the default terms for the chosen
    ''' detail, and the text box is editable only when _LEDITABLE_ON_TRX is True.
    ''' </summary>
    Private Sub cmbPropertyDetail_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbPropertyDetail.SelectedIndexChanged
        Dim loEx As New R_Exception
        Dim loData As New BPT00100DTO
        Dim loDataRef As New BPT00100DTO
        Dim loParam As BPT00100DTO
        Try
            If conForm.R_Mode = R_Conductor.e_Mode.Add Then
                If cmbPropertyDetail.SelectedIndex > -1 Then

                    loDataRef = New BPT00100DTO
                    loDataRef._CPROPERTY_ID = cmbProperty.SelectedValue
                    ' Only the first six characters of today's date-only string are sent, so the
                    ' reference request is keyed on a prefix of the current date rather than the
                    ' full day.
                    loDataRef._CREFERENCE_DATE = Strings.Left(Common.setStringFromDateTime(Date.Now, DateTimeFormat.DateOnly), 6)

                    loParam = getReferenceNo(loDataRef)

                    If String.IsNullOrWhiteSpace(loParam._CREFERENCE_NO) Then
                        txtReferenceNo.Enabled = True
                    Else
                        txtReferenceNo.Enabled = False
                        txtReferenceNo.Text = loParam._CREFERENCE_NO
                    End If

                    loData = getDefaultTermCondition(cmbPropertyDetail.SelectedValue)

                    txtTermCondition.Text = loData._CTERMCONDITION

                    If loData._LEDITABLE_ON_TRX = True Then
                        txtTermCondition.Enabled = True
                    Else
                        txtTermCondition.Enabled = False
                    End If
                End If
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' As a plain control event outside the conductor, errors are shown to the user instead
            ' of being thrown.
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Opens BPT00100LookUp with a parameter DTO that carries only the property id from
    ''' cmbPropertyDetail; the lookup receives nothing else from the current record.
    ''' </summary>
    Private Sub btnLookupTenant_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupTenant.R_Before_Open_Form

        Dim loData As New BPT00100DTO
        loData._CPROPERTY_ID = CStr(cmbPropertyDetail.SelectedValue)

        poTargetForm = New BPT00100LookUp
        poParameter = loData
    End Sub

    ''' <summary>
    ''' Applies the lookup result to the record bound in bsForm, updating both the text boxes and
    ''' the DTO fields so display and data stay in step.
    ''' </summary>
    Private Sub btnLookupTenant_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookupTenant.R_Return_LookUp
        Dim loEx As New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loPrjResult As BPT00100DTO = CType(poReturnObject, BPT00100DTO)
                ' Unit, building and floor are cleared only when a unit is already filled and a
                ' different tenant was picked. Picking the same tenant again keeps them. And
                ' evaluates both sides, so the current record's tenant is read even when the unit
                ' is blank.
                If String.IsNullOrWhiteSpace(txtUnit.Text) = False And CType(bsForm.Current, BPT00100DTO)._CTENANT_ID <> loPrjResult._CTENANT_ID Then
                    txtUnit.Text = ""
                    CType(bsForm.Current, BPT00100DTO)._CUNIT_TYPE = ""
                    txtBuilding.Text = ""
                    CType(bsForm.Current, BPT00100DTO)._CBUILDING_ID = ""
                    txtFloor.Text = ""
                    CType(bsForm.Current, BPT00100DTO)._CFLOOR_ID = ""
                End If

                txtTenant.Text = loPrjResult._CTENANT_NAME
                CType(bsForm.Current, BPT00100DTO)._CTENANT_ID = loPrjResult._CTENANT_ID

                loPrjResult = Nothing
                ' A successful pick removes any earlier "no tenant" indicator from the lookup
                ' button.
                ErrorProvider.SetError(btnLookupTenant, "")
            Else
                ' Reached when the lookup returned Nothing, so the cast also gives Nothing.
                ' Tenant, unit, building and floor are all blanked, and message PS016 is attached
                ' to the lookup button.
                Dim loPrjResult As BPT00100DTO = CType(poReturnObject, BPT00100DTO)

                txtUnit.Text = ""
                CType(bsForm.Current, BPT00100DTO)._CUNIT_TYPE = ""
                txtBuilding.Text = ""
                CType(bsForm.Current, BPT00100DTO)._CBUILDING_ID = ""
                txtFloor.Text = ""
                CType(bsForm.Current, BPT00100DTO)._CFLOOR_ID = ""

                txtTenant.Text = ""
                CType(bsForm.Current, BPT00100DTO)._CTENANT_ID = ""

                loPrjResult = Nothing
                ErrorProvider.SetError(btnLookupTenant, R_Utility.R_GetMessage(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS016", Nothing, ""))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors from writing the result back are rethrown to the caller after the handler has
        ' finished.
        loEx.ThrowExceptionIfErrors()
    End Sub

End Class
