' Handles the BPT00200 form's record lifecycle through the conForm conductor: it validates
' required fields, prepares the entity for saving, and calls the WCF service to fetch, save and
' delete records. Dates travel to and from the service as strings. Outgoing handlers turn DateTime
' fields into formatted strings, with Date.MinValue becoming an empty string, and incoming
' handlers rebuild the DateTime fields, mapping blank strings back to Date.MinValue. Each service
' handler opens a client through R_ServiceClientWrapper, gathers failures into an R_Exception,
' closes the client in Finally and only then raises the errors. The remaining handlers react to a
' property detail selection by fetching a reference number and default terms, and keep the tenant,
' unit, building and floor fields consistent with the tenant lookup.
Imports R_Common
Imports R_FrontEnd
Imports BPT00200FrontResources
Imports BPT00200Front.BPT00200ServiceRef
Imports Telerik.WinControls

Partial Public Class BPT00200
    Inherits R_FrontEnd.R_FormBase


#Region "Custom Code"


#End Region

#Region "FORMCONDUCTOR"
    ''' <summary>
    ''' Works on the entity passed ByRef. It stamps the entity with the session company, user and
    ''' language, attaches the detail grid rows, and converts the date and time fields into the
    ''' string fields the service reads. Example: a reference date left at Date.MinValue becomes an
    ''' empty _CREFERENCE_DATE, while any other date is formatted date-only.
    ''' </summary>
    Private Sub conForm_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conForm.R_Saving
        Dim loTpEntity As BPT00200DTO = DirectCast(poEntity, BPT00200DTO)

        With loTpEntity
            ._CCOMPANY_ID = gcCompanyId
            ._CUSER_ID = gcUserId
            ._CLANG_ID = gcLanguageId
            ' DirectCast does not copy, so the entity carries the same List(Of BPT00200CommonDTO)
            ' instance that bsGridDetail holds. The cast throws if the binding list is any other
            ' type.
            ._ODataGridDetailList = DirectCast(bsGridDetail.List, List(Of BPT00200CommonDTO))

            If loTpEntity._DREFERENCE_DATE = DateTime.MinValue Then
                loTpEntity._CREFERENCE_DATE = ""
            Else
                loTpEntity._CREFERENCE_DATE = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DREFERENCE_DATE, SELLAREL_LookUp.DateTimeFormat.DateOnly)
            End If

            If loTpEntity._DWORK_SCH_DATE_FROM = DateTime.MinValue Then
                loTpEntity._CWORK_SCH_DATE_FROM = ""
            Else
                loTpEntity._CWORK_SCH_DATE_FROM = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DWORK_SCH_DATE_FROM, SELLAREL_LookUp.DateTimeFormat.DateOnly)
            End If

            If loTpEntity._DWORK_SCH_DATE_TO = DateTime.MinValue Then
                loTpEntity._CWORK_SCH_DATE_TO = ""
            Else
                loTpEntity._CWORK_SCH_DATE_TO = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DWORK_SCH_DATE_TO, SELLAREL_LookUp.DateTimeFormat.DateOnly)
            End If

            ' The time values are read from their string fields, not from DateTime fields. In
            ' Visual Basic, comparing a String with Nothing is also true for an empty string, so
            ' both null and "" become "". Anything else is parsed with CDate and re-formatted
            ' time-only, and an unparseable string throws out of this handler.
            If loTpEntity._CWORK_SCH_TIME_FROM = Nothing Then
                loTpEntity._CWORK_SCH_TIME_FROM = ""
            Else
                loTpEntity._CWORK_SCH_TIME_FROM = SELLAREL_LookUp.Common.setStringFromDateTime(CDate(loTpEntity._CWORK_SCH_TIME_FROM), SELLAREL_LookUp.DateTimeFormat.TimeOnly)
            End If

            If loTpEntity._CWORK_SCH_TIME_TO = Nothing Then
                loTpEntity._CWORK_SCH_TIME_TO = ""
            Else
                loTpEntity._CWORK_SCH_TIME_TO = SELLAREL_LookUp.Common.setStringFromDateTime(CDate(loTpEntity._CWORK_SCH_TIME_TO), SELLAREL_LookUp.DateTimeFormat.TimeOnly)
            End If

            ' Only new records get a starting transaction status; in edit mode the status loaded
            ' with the record is sent unchanged.
            If peMode = R_FrontEnd.R_Conductor.e_Mode.Add Then
                loTpEntity._CTRANSACTION_STATUS = "00"
            End If

        End With
    End Sub

    ''' <summary>
    ''' Deletes the current record. It fills the same context, detail list and string date fields as
    ''' the save path, then calls Svc_R_Delete. Failures are stored in loEx rather than thrown at
    ''' once, so the client is closed before they surface.
    ''' </summary>
    Private Sub conForm_R_ServiceDelete(ByVal poEntity As Object) Handles conForm.R_ServiceDelete
        Dim loEx As R_Exception
        Dim loTpEntity As BPT00200DTO
        Dim loProxy As BPT00200ServiceClient

        loProxy = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.WCF, cService)

        loEx = New R_Exception

        loTpEntity = DirectCast(poEntity, BPT00200DTO)

        Try
            With loTpEntity
                ._CCOMPANY_ID = gcCompanyId
                ._CUSER_ID = gcUserId
                ._CLANG_ID = gcLanguageId
                ._ODataGridDetailList = DirectCast(bsGridDetail.List, List(Of BPT00200CommonDTO))
                If loTpEntity._DREFERENCE_DATE = DateTime.MinValue Then
                    loTpEntity._CREFERENCE_DATE = ""
                Else
                    loTpEntity._CREFERENCE_DATE = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DREFERENCE_DATE, SELLAREL_LookUp.DateTimeFormat.DateOnly)
                End If

                If loTpEntity._DWORK_SCH_DATE_FROM = DateTime.MinValue Then
                    loTpEntity._CWORK_SCH_DATE_FROM = ""
                Else
                    loTpEntity._CWORK_SCH_DATE_FROM = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DWORK_SCH_DATE_FROM, SELLAREL_LookUp.DateTimeFormat.DateOnly)
                End If

                If loTpEntity._DWORK_SCH_DATE_TO = DateTime.MinValue Then
                    loTpEntity._CWORK_SCH_DATE_TO = ""
                Else
                    loTpEntity._CWORK_SCH_DATE_TO = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DWORK_SCH_DATE_TO, SELLAREL_LookUp.DateTimeFormat.DateOnly)
                End If

                ' Here the time strings are built from the DateTime time fields, which
                ' conForm_R_ServiceGetRecord and conForm_R_ServiceSave fill from the service
                ' strings.
                If loTpEntity._DWORK_SCH_TIME_FROM = DateTime.MinValue Then
                    loTpEntity._CWORK_SCH_TIME_FROM = ""
                Else
                    loTpEntity._CWORK_SCH_TIME_FROM = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DWORK_SCH_TIME_FROM, SELLAREL_LookUp.DateTimeFormat.TimeOnly)
                End If

                If loTpEntity._DWORK_SCH_TIME_TO = DateTime.MinValue Then
                    loTpEntity._CWORK_SCH_TIME_TO = ""
                Else
                    loTpEntity._CWORK_SCH_TIME_TO = SELLAREL_LookUp.Common.setStringFromDateTime(loTpEntity._DWORK_SCH_TIME_TO, SELLAREL_LookUp.DateTimeFormat.TimeOnly)
                End If
            End With

            loProxy.Svc_R_Delete(loTpEntity)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' CloseServiceClient runs whether or not the delete call failed.
            CloseServiceClient(loProxy)
        End Try

        ' Raises the collected errors to the conductor once the client has been closed.
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Fetches one record by the key fields in poEntity and returns it through poEntityResult.
    ''' Before returning, it turns the service's string dates and times back into DateTime fields
    ''' for the bound controls.
    ''' </summary>
    Private Sub conForm_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles conForm.R_ServiceGetRecord
        Dim loEx As R_Exception
        Dim loRtn As BPT00200DTO
        Dim loTpEntity As BPT00200DTO
        Dim loProxy As BPT00200ServiceClient

        loProxy = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.WCF, cService)

        loEx = New R_Exception

        loTpEntity = DirectCast(poEntity, BPT00200DTO)

        Try
            loTpEntity._CCOMPANY_ID = gcCompanyId
            loTpEntity._CUSER_ID = gcUserId
            loTpEntity._CLANG_ID = gcLanguageId

            ' Only the context fields are added here; the key values come from the entity the
            ' conductor passed in.
            loRtn = loProxy.Svc_R_GetRecord(loTpEntity)


            If loRtn IsNot Nothing Then

                With loRtn
                    ' A blank or whitespace string maps to Date.MinValue, the same value
                    ' conForm_R_Saving and the validation treat as no date, so an empty date
                    ' round-trips as empty.
                    If Not String.IsNullOrWhiteSpace(._CREFERENCE_DATE) Then
                        ._DREFERENCE_DATE = SELLAREL_LookUp.Common.setDateTimeFromString(._CREFERENCE_DATE)
                    Else
                        ._DREFERENCE_DATE = Date.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_FROM) Then
                        ._DWORK_SCH_DATE_FROM = SELLAREL_LookUp.Common.setDateTimeFromString(._CWORK_SCH_DATE_FROM)
                    Else
                        ._DWORK_SCH_DATE_FROM = Date.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_TO) Then
                        ._DWORK_SCH_DATE_TO = SELLAREL_LookUp.Common.setDateTimeFromString(._CWORK_SCH_DATE_TO)
                    Else
                        ._DWORK_SCH_DATE_TO = Date.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_TIME_FROM) Then
                        ._DWORK_SCH_TIME_FROM = SELLAREL_LookUp.Common.setDateTimeFromString(._CWORK_SCH_TIME_FROM)
                    Else
                        ._DWORK_SCH_TIME_FROM = DateTime.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_TIME_TO) Then
                        ._DWORK_SCH_TIME_TO = SELLAREL_LookUp.Common.setDateTimeFromString(._CWORK_SCH_TIME_TO)
                    Else
                        ._DWORK_SCH_TIME_TO = DateTime.MinValue
                    End If

                    ' Trims surrounding spaces from the unit type, e.g. " X1 " becomes "X1". Null
                    ' or whitespace-only values are left as they are.
                    ._CUNIT_TYPE = If(Not String.IsNullOrWhiteSpace(._CUNIT_TYPE), ._CUNIT_TYPE.Trim(), ._CUNIT_TYPE)

                End With

            End If

            ' Closing on success sets the state to Closed, so the Finally block skips a second
            ' Close.
            loProxy.Close()

            poEntityResult = loRtn

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' The typed fault must be caught before the plain FaultException it derives from, or
            ' its detail would never be unpacked. Each server-side exception in Detail is added to
            ' the error list individually.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closes the client on the failure paths, where the Close above was not reached.
            If loProxy IsNot Nothing Then
                If loProxy.State <> ServiceModel.CommunicationState.Closed Then
                    loProxy.Close()
                End If
                loProxy = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Sends the entity to Svc_R_Save with the conductor's mode and returns the saved record
    ''' through poEntityResult. This handler sets no context fields, detail list or string dates
    ''' itself; the entity carries the values conForm_R_Saving wrote into it.
    ''' </summary>
    Private Sub conForm_R_ServiceSave(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conForm.R_ServiceSave
        Dim loEx As R_Exception
        Dim loProxy As BPT00200ServiceClient
        Dim loRtn As BPT00200DTO
        Dim loTpEntity As BPT00200DTO

        loProxy = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.WCF, cService)

        ' This placeholder is replaced by whatever Svc_R_Save returns, including Nothing.
        loRtn = New BPT00200DTO
        loEx = New R_Exception

        loTpEntity = DirectCast(poEntity, BPT00200DTO)

        Try
            loRtn = loProxy.Svc_R_Save(loTpEntity, peMode)

            ' The client is closed before the date conversion, so if a conversion throws, the
            ' Finally block finds it already Closed.
            loProxy.Close()

            ' The date and time fields are rebuilt from their strings here. A null result from
            ' the service sets poEntityResult to Nothing.
            If loRtn IsNot Nothing Then
                With loRtn
                    If Not String.IsNullOrWhiteSpace(loRtn._CREFERENCE_DATE) Then
                        loRtn._DREFERENCE_DATE = SELLAREL_LookUp.Common.setDateTimeFromString(loRtn._CREFERENCE_DATE)
                    Else
                        loRtn._DREFERENCE_DATE = Date.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(loRtn._CWORK_SCH_DATE_FROM) Then
                        loRtn._DWORK_SCH_DATE_FROM = SELLAREL_LookUp.Common.setDateTimeFromString(loRtn._CWORK_SCH_DATE_FROM)
                    Else
                        loRtn._DWORK_SCH_DATE_FROM = Date.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(loRtn._CWORK_SCH_DATE_TO) Then
                        loRtn._DWORK_SCH_DATE_TO = SELLAREL_LookUp.Common.setDateTimeFromString(loRtn._CWORK_SCH_DATE_TO)
                    Else
                        loRtn._DWORK_SCH_DATE_TO = Date.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(loRtn._CWORK_SCH_TIME_FROM) Then
                        loRtn._DWORK_SCH_TIME_FROM = SELLAREL_LookUp.Common.setDateTimeFromString(loRtn._CWORK_SCH_TIME_FROM)
                    Else
                        loRtn._DWORK_SCH_TIME_FROM = DateTime.MinValue
                    End If

                    If Not String.IsNullOrWhiteSpace(loRtn._CWORK_SCH_TIME_TO) Then
                        loRtn._DWORK_SCH_TIME_TO = SELLAREL_LookUp.Common.setDateTimeFromString(loRtn._CWORK_SCH_TIME_TO)
                    Else
                        loRtn._DWORK_SCH_TIME_TO = DateTime.MinValue
                    End If
                End With
            End If


            poEntityResult = loRtn
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' As in conForm_R_ServiceGetRecord, the typed fault's server exceptions are added one
            ' by one, and this catch has to stay ahead of the plain FaultException catch.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loProxy IsNot Nothing Then
                If loProxy.State <> ServiceModel.CommunicationState.Closed Then
                    loProxy.Close()
                End If
                loProxy = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Checks the required fields before saving. Each failing check adds a coded resource message
    ''' to loEx, and all failures are gathered rather than stopping at the first. Focus goes only to
    ''' the control of the first failure, since Haserror turns true once an error is added. Example:
    ''' with both property and reference number blank, cmbPropertyDetail gets focus and both PS001
    ''' and PS002 are reported.
    ''' </summary>
    Private Sub conForm_R_Validation(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conForm.R_Validation
        Dim loEx As New R_Exception
        Dim LoTempEntity As BPT00200DTO

        LoTempEntity = DirectCast(poEntity, BPT00200DTO)

        Try
            With LoTempEntity

                If String.IsNullOrWhiteSpace(._CPROPERTY_ID) Then
                    If Not loEx.Haserror Then
                        cmbPropertyDetail.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
                End If


                If String.IsNullOrWhiteSpace(._CREFERENCE_NO) Then
                    If Not loEx.Haserror Then
                        txtReferenceNo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
                End If

                ' Dates are checked on the pickers rather than on the entity, with Date.MinValue
                ' standing for an empty picker.
                If dtpReferenceDate.Value = Date.MinValue Then
                    If Not loEx.Haserror Then
                        dtpReferenceDate.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
                End If

                ' No control is focused for unit type. Because its error is still added, a later
                ' failing field does not take focus when this is the first failure.
                If String.IsNullOrWhiteSpace(._CUNIT_TYPE) Then
                    If Not loEx.Haserror Then
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004"))
                End If

                If String.IsNullOrWhiteSpace(._CTENANT_ID) Then
                    If Not loEx.Haserror Then
                        txtTenant.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005"))
                End If

                If String.IsNullOrWhiteSpace(._CPIC_NAME) Then
                    If Not loEx.Haserror Then
                        txtPICName.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006"))
                End If

                If String.IsNullOrWhiteSpace(._CPHONE_NO) Then
                    If Not loEx.Haserror Then
                        txtPhoneNo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS007"))
                End If

                If String.IsNullOrWhiteSpace(._CTERMCONDITION) Then
                    If Not loEx.Haserror Then
                        txtTermCondition.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008"))
                End If

                If dtpWorkSchDateFrom.Value = Date.MinValue Then
                    If Not loEx.Haserror Then
                        dtpWorkSchDateFrom.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009"))
                End If

                If dtpWorkSchDateTo.Value = Date.MinValue Then
                    If Not loEx.Haserror Then
                        dtpWorkSchDateTo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS010"))
                End If

                ' The time pickers are tested for Nothing instead of Date.MinValue, so their Value
                ' is treated as able to hold no value.
                If dtpWorkSchTimeFrom.Value Is Nothing Then
                    If Not loEx.Haserror Then
                        dtpWorkSchTimeFrom.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS011"))
                End If

                If dtpWorkSchTimeTo.Value Is Nothing Then
                    If Not loEx.Haserror Then
                        dtpWorkSchTimeTo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS012"))
                End If

                If String.IsNullOrWhiteSpace(._CVENDOR_NAME) Then
                    If Not loEx.Haserror Then
                        txtVendorName.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS013"))
                End If

                If String.IsNullOrWhiteSpace(._CVENDOR_PIC) Then
                    If Not loEx.Haserror Then
                        txtVendorPIC.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS014"))
                End If

                If String.IsNullOrWhiteSpace(._CVENDOR_PHONE_NO) Then
                    If Not loEx.Haserror Then
                        txtVendorPhoneNo.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS015"))
                End If
            End With
        Catch ex As Exception
            ' An unexpected exception during the checks is reported with the field errors and also
            ' cancels the save.
            loEx.Add(ex)
        End Try

        ' plCancel tells the conductor to stop the save; the collected errors are then raised.
        If loEx.Haserror Then
            plCancel = True
        End If

        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

    ''' <summary>
    ''' Only in add mode, choosing a property detail fetches a reference number and the default
    ''' terms and conditions. Other modes, and a cleared selection (index -1), change nothing.
    ''' </summary>
    Private Sub cmbPropertyDetail_SelectedIndexChanged(sender As Object, e As UI.Data.PositionChangedEventArgs) Handles cmbPropertyDetail.SelectedIndexChanged
        Dim loEx As New R_Exception
        Dim loResult As New BPT00200DTO
        Dim loParam2 As New BPT00200DTO
        Dim loParam As BPT00200DTO

        Try
            If conForm.R_Mode = R_FrontEnd.R_Conductor.e_Mode.Add Then
                If cmbPropertyDetail.SelectedIndex > -1 Then

                    'Checking Reference No after changing Property
                    loParam = New BPT00200DTO
                    ' The reference number lookup takes its property id from cmbProperty. Its date
                    ' key is the first six characters of today's date, as formatted date-only by
                    ' setStringFromDateTime.
                    loParam._CPROPERTY_ID = cmbProperty.SelectedValue
                    loParam._CREFERENCE_DATE = Strings.Left(SELLAREL_LookUp.Common.setStringFromDateTime(DateTime.Now, SELLAREL_LookUp.DateTimeFormat.DateOnly), 6)
                    loParam2 = getReferenceNo(loParam)

                    ' A blank number from getReferenceNo leaves the field open for manual entry;
                    ' otherwise the number is filled in and the field is locked.
                    If String.IsNullOrWhiteSpace(loParam2._CREFERENCE_NO) Then
                        txtReferenceNo.Enabled = True
                    Else
                        txtReferenceNo.Enabled = False
                        txtReferenceNo.Text = loParam2._CREFERENCE_NO
                    End If

                    'Getting Default Term Condition
                    loResult = getDefaultTermCondition(cmbPropertyDetail.SelectedValue)
                    ' getDefaultTermCondition receives the selected property detail's value. Its
                    ' _LEDITABLE_ON_TRX flag decides whether the user may change the text it
                    ' supplies.
                    txtTermCondition.Text = loResult._CTERMCONDITION

                    If loResult._LEDITABLE_ON_TRX Then
                        txtTermCondition.Enabled = True
                    Else
                        txtTermCondition.Enabled = False
                    End If
                End If
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are shown to the user through R_DisplayException instead of being thrown.
        If loEx.Haserror = True Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Opens the BPT00200LookUp form with a DTO whose only set field is the selected property
    ''' detail's id.
    ''' </summary>
    Private Sub btnLookupTenant_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupTenant.R_Before_Open_Form
        Dim loTemp As New BPT00200DTO
        loTemp._CPROPERTY_ID = cmbPropertyDetail.SelectedValue
        poTargetForm = New BPT00200LookUp
        poParameter = loTemp
    End Sub

    ''' <summary>
    ''' Applies the tenant chosen in the lookup to both the text boxes and the current bound DTO, so
    ''' the two stay in step.
    ''' </summary>
    Private Sub btnLookupTenant_R_Return_LookUp(poReturnObject As Object) Handles btnLookupTenant.R_Return_LookUp
        Dim loEx As New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loTemp As BPT00200DTO
                loTemp = DirectCast(poReturnObject, BPT00200DTO)

                ' Choosing a different tenant while a unit is filled clears unit, building and
                ' floor. Example: unit filled, current tenant T1, picked T2: all three are
                ' cleared; picking T1 again keeps them.
                If Not String.IsNullOrWhiteSpace(txtUnit.Text) And CType(bsForm.Current, BPT00200DTO)._CTENANT_ID <> loTemp._CTENANT_ID Then
                    txtUnit.Text = ""
                    CType(bsForm.Current, BPT00200DTO)._CUNIT_TYPE = ""
                    txtBuilding.Text = ""
                    CType(bsForm.Current, BPT00200DTO)._CBUILDING_ID = ""
                    txtFloor.Text = ""
                    CType(bsForm.Current, BPT00200DTO)._CFLOOR_ID = ""
                End If

                txtTenant.Text = loTemp._CTENANT_NAME
                CType(bsForm.Current, BPT00200DTO)._CTENANT_ID = loTemp._CTENANT_ID

                loTemp = Nothing
                ' An empty message clears any error icon left on the lookup button.
                ErrorProvider.SetError(btnLookupTenant, "")
            Else
                Dim loTemp As BPT00200DTO
                loTemp = DirectCast(poReturnObject, BPT00200DTO)

                ' When the lookup returns nothing, tenant, unit, building and floor are all
                ' cleared, and the button shows the PS016 message.
                txtUnit.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CUNIT_TYPE = ""
                txtBuilding.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CBUILDING_ID = ""
                txtFloor.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CFLOOR_ID = ""
                txtTenant.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CTENANT_ID = ""

                loTemp = Nothing

                ErrorProvider.SetError(btnLookupTenant, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS016"))
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors from applying the lookup result are raised to the caller.
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
