' A data-entry form that reads, checks and saves one record through a WCF service client, and
' fills some fields from tenant and unit lookups. It also runs submit, approve and reject actions
' on the current record. The conductor events (conForm) build a service proxy, call it, and pass
' the result back through poEntityResult. Dates and times arrive from the service as strings and
' are turned into their DateTime fields before binding. The lookups and the action buttons change
' the DTO held in bsForm.Current directly. Errors are gathered in an R_Exception, then thrown to
' the conductor or shown on screen.
Imports R_Common
Imports Telerik.WinControls.UI
Imports R_FrontEnd
Imports System.ServiceModel
Imports BPT00400Front.BPT00400ServiceRef
Imports BPT00400FrontResources
Imports BIMASAKTI_LookUp


Partial Public Class BPT00400
    Inherits R_FormBase

#Region "Event Conductor"

    ''' <summary>
    ''' Fetches one record. The key entity is stamped with the session company, user and language,
    ''' and the service is called. For a non-null result, each string date or time field with
    ''' visible content is converted into its DateTime field, and blank ones are set to Nothing. The
    ''' unit type is then trimmed. The converted DTO goes back to the conductor through
    ''' poEntityResult, which stays unassigned if the call fails.
    ''' </summary>
    Private Sub conForm_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conForm.R_ServiceGetRecord
        Dim lcProxy As BPT00400ServiceClient
        Dim lcException As R_Exception
        Dim loEx As FaultException(Of R_ServiceExceptions)
        Dim loExCom As FaultException
        Dim loEntity As BPT00400DTO
        Dim loResult As BPT00400DTO
        Dim loEntityResult As BPT00400DTO

        ' The proxy is created before the Try so that the Finally block can release it on every
        ' path, including failures.
        lcProxy = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00400Service, BPT00400ServiceClient)(e_ServiceClientType.ClientService, cService)
        lcException = New R_Exception
        loEntity = DirectCast(poEntity, BPT00400DTO)
        loEntityResult = Nothing

        Try
            ' The incoming key entity is changed in place, so the caller's object also carries
            ' these session values afterwards.
            loEntity._CCOMPANY_ID = gcCompanyId
            loEntity._CUSER_ID = gcUserId
            loEntity._CLANG_ID = gcLanguageId
            loResult = lcProxy.Svc_R_GetRecord(loEntity)

            ' A null result skips all conversion and is handed back as Nothing.
            If loResult IsNot Nothing Then
                With loResult
                    ' A blank or whitespace-only string is never passed to setDateTimeFromString.
                    ' The DateTime field becomes Nothing instead, so the bound picker shows an
                    ' empty value.
                    If Not String.IsNullOrWhiteSpace(._CREFERENCE_DATE) Then
                        ._DREFERENCE_DATE = setDateTimeFromString(._CREFERENCE_DATE)
                    Else
                        ._DREFERENCE_DATE = Nothing
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_FROM) Then
                        ._DWORK_SCH_DATE_FROM = setDateTimeFromString(._CWORK_SCH_DATE_FROM)
                    Else
                        ._DWORK_SCH_DATE_FROM = Nothing
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_TO) Then
                        ._DWORK_SCH_DATE_TO = setDateTimeFromString(._CWORK_SCH_DATE_TO)
                    Else
                        ._DWORK_SCH_DATE_TO = Nothing
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_TIME_FROM) Then
                        ._DWORK_SCH_TIME_FROM = setDateTimeFromString(._CWORK_SCH_TIME_FROM)
                    Else
                        ._DWORK_SCH_TIME_FROM = Nothing
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_TIME_TO) Then
                        ._DWORK_SCH_TIME_TO = setDateTimeFromString(._CWORK_SCH_TIME_TO)
                    Else
                        ._DWORK_SCH_TIME_TO = Nothing
                    End If

                    ' Only a unit type with visible content is trimmed. An empty or whitespace
                    ' value is assigned back unchanged.
                    ._CUNIT_TYPE = IIf(Not String.IsNullOrWhiteSpace(._CUNIT_TYPE), ._CUNIT_TYPE.Trim, ._CUNIT_TYPE)

                End With
            End If
            
            ' The proxy is closed on success before the result is handed over. The Finally block
            ' checks State, so it does not close it again.
            lcProxy.Close()
            poEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx = ex
            lcException.ErrorList.AddRange(loEx.Detail.Exceptions)
        Catch ex As FaultException
            loExCom = ex
            lcException.Add(loExCom)
        Catch ex As Exception
            lcException.Add(ex)
        Finally
            ' This path still releases the proxy when the service call threw before the explicit
            ' Close was reached.
            If lcProxy IsNot Nothing Then
                If lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If
        End Try
        ' Errors are thrown only after the proxy is released, so the conductor sees the failure
        ' with no open channel left behind.
        lcException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Saves the entity in the given conductor mode, sending it exactly as the conductor supplies
    ''' it. Only the reference date and the two work-schedule dates in the returned DTO are
    ''' converted back to DateTime. The time fields and unit type are not re-processed, unlike in
    ''' the get-record handler.
    ''' </summary>
    Private Sub conForm_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conForm.R_ServiceSave
        Dim lcProxy As BPT00400ServiceClient
        Dim lcException As R_Exception
        Dim loEx As FaultException(Of R_ServiceExceptions)
        Dim loExCom As FaultException
        Dim loEntity As BPT00400DTO
        Dim loResult As BPT00400DTO
        Dim loEntityResult As BPT00400DTO

        lcProxy = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00400Service, BPT00400ServiceClient)(e_ServiceClientType.ClientService, cService)
        ' This placeholder is replaced by whatever Svc_R_Save returns, including Nothing.
        loResult = New BPT00400DTO
        lcException = New R_Exception
        loEntity = DirectCast(poEntity, BPT00400DTO)
        loEntityResult = Nothing

        Try
            ' The mode tells the service whether this is an insert or an update of the same DTO
            ' shape.
            loResult = lcProxy.Svc_R_Save(loEntity, peMode)
            lcProxy.Close()

            If loResult IsNot Nothing Then
                With loResult
                    If Not String.IsNullOrWhiteSpace(._CREFERENCE_DATE) Then
                        ._DREFERENCE_DATE = setDateTimeFromString(._CREFERENCE_DATE)
                    Else
                        ._DREFERENCE_DATE = Nothing
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_FROM) Then
                        ._DWORK_SCH_DATE_FROM = setDateTimeFromString(._CWORK_SCH_DATE_FROM)
                    Else
                        ._DWORK_SCH_DATE_FROM = Nothing
                    End If

                    If Not String.IsNullOrWhiteSpace(._CWORK_SCH_DATE_TO) Then
                        ._DWORK_SCH_DATE_TO = setDateTimeFromString(._CWORK_SCH_DATE_TO)
                    Else
                        ._DWORK_SCH_DATE_TO = Nothing
                    End If

                End With
            End If

            poEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx = ex
            lcException.ErrorList.AddRange(loEx.Detail.Exceptions)
        Catch ex As FaultException
            loExCom = ex
            lcException.Add(loExCom)
        Catch ex As Exception
            lcException.Add(ex)
        Finally
            If lcProxy IsNot Nothing Then
                If lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If
        End Try
        ' Errors are thrown only when at least one was collected. Otherwise the handler ends
        ' normally and the conductor uses poEntityResult.
        If lcException.Haserror = True Then
            lcException.ThrowExceptionIfErrors()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Checks required fields in a fixed order and adds one resource-coded error for each missing
    ''' value, so the user sees every problem at once. Focus moves only to the first missing field,
    ''' because later checks already see Haserror as True. Example: if property and reference date
    ''' are both empty, focus goes to cmbPropertyDetail, and both PS001 and PS003 are reported.
    ''' </summary>
    Private Sub conForm_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conForm.R_Validation
        Dim lcException As R_Exception
        Dim loEntity As BPT00400DTO

        lcException = New R_Exception
        loEntity = CType(poEntity, BPT00400DTO)

        Try
            'validation
            With loEntity
                If String.IsNullOrWhiteSpace(._CPROPERTY_ID) Then
                    If lcException.Haserror = False Then
                        cmbPropertyDetail.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
                End If
                If String.IsNullOrWhiteSpace(._CREFERENCE_NO) Then
                    If lcException.Haserror = False Then
                        txtReferenceNo.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
                End If
                ' The reference date, work-schedule date and both times are read from the picker
                ' controls rather than the DTO, so what is on screen is what gets validated.
                If dtpReferenceDate.Value = Nothing Then
                    If lcException.Haserror = False Then
                        dtpReferenceDate.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
                End If
                ' No control receives focus for unit type, because it is filled only through the
                ' unit lookup.
                If String.IsNullOrWhiteSpace(._CUNIT_TYPE) Then
                    If lcException.Haserror = False Then
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004"))
                End If
                If String.IsNullOrWhiteSpace(._CTENANT_ID) Then
                    If lcException.Haserror = False Then
                        txtTenant.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005"))
                End If
                If String.IsNullOrWhiteSpace(._CTERMCONDITION) Then
                    If lcException.Haserror = False Then
                        txtTermCondition.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008"))
                End If
                If String.IsNullOrWhiteSpace(._COVT_DESC) Then
                    If lcException.Haserror = False Then
                        txtOvertimeDesc.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS017"))
                End If
                If dtpWorkSchDateFrom.Value = Nothing Then
                    If lcException.Haserror = False Then
                        dtpWorkSchDateFrom.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009"))
                End If
                If dtpWorkSchTimeFrom.Value Is Nothing Then
                    If lcException.Haserror = False Then
                        dtpWorkSchTimeFrom.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS011"))
                End If
                If dtpWorkSchTimeTo.Value Is Nothing Then
                    If lcException.Haserror = False Then
                        dtpWorkSchTimeTo.Focus()
                    End If
                    lcException.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS012"))
                End If
            End With
        Catch ex As Exception
            lcException.Add(ex)
        End Try

        ' Setting plCancel stops the conductor from going on to save. The exception is still
        ' thrown so the collected messages reach the user.
        If lcException.Haserror = True Then
            plCancel = True
        End If

        lcException.ThrowExceptionIfErrors()
    End Sub
#End Region

    ''' <summary>
    ''' Runs only in ADD mode with a property detail selected. It asks for an automatic reference
    ''' number, using the property and a prefix of the current date. A blank answer leaves the
    ''' reference box editable for manual entry. Otherwise the number is filled in and locked. The
    ''' default terms and conditions for the selected detail are then loaded, and their editability
    ''' follows _LEDITABLE_ON_TRX. Errors are displayed rather than thrown, because this is a plain
    ''' control event outside the conductor.
    ''' </summary>
    Private Sub cmbPropertyDetail_SelectedIndexChanged(sender As System.Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbPropertyDetail.SelectedIndexChanged
        Dim lcException As New R_Exception
        Dim loResult As New BPT00400DTO
        Dim loDefaultTermCondition As New BPT00400DTO
        Dim loParam As BPT00400DTO

        Try
            If conForm.R_Mode = R_Conductor.e_Mode.ADD Then
                If cmbPropertyDetail.SelectedIndex > -1 Then
                    loParam = New BPT00400DTO
                    ' The property comes from cmbProperty, while the terms below use
                    ' cmbPropertyDetail's value.
                    loParam._CPROPERTY_ID = cmbProperty.SelectedValue
                    ' Only the first six characters of the current date, formatted with ClFormat,
                    ' are sent as the reference date.
                    loParam._CREFERENCE_DATE = Strings.Left(setStringFromDateTime(DateTime.Now, DateTimeFormat.ClFormat), 6)
                    loResult = getReferenceNo(loParam)

                    If String.IsNullOrWhiteSpace(loResult._CREFERENCE_NO) Then
                        txtReferenceNo.Enabled = True
                    Else
                        txtReferenceNo.Enabled = False
                        txtReferenceNo.Text = loResult._CREFERENCE_NO
                    End If

                    'Terms & Condition
                    loDefaultTermCondition = getDefaultTermCondition(cmbPropertyDetail.SelectedValue)
                    txtTermCondition.Text = loDefaultTermCondition._CTERMCONDITION
                    If loDefaultTermCondition._LEDITABLE_ON_TRX = True Then
                        txtTermCondition.Enabled = True
                    Else
                        txtTermCondition.Enabled = False
                    End If
                End If
            End If

        Catch ex As Exception
            lcException.Add(ex)
        End Try

        If lcException.Haserror = True Then
            Me.R_DisplayException(lcException)
        End If
    End Sub

    ''' <summary>
    ''' Opens the tenant lookup form, filtered by the selected property detail.
    ''' </summary>
    Private Sub btnLookupTenant_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupTenant.R_Before_Open_Form
        Dim loParam As New BPT00400DTO

        loParam._CPROPERTY_ID = cmbPropertyDetail.SelectedValue

        poTargetForm = New BPT00400LookUp
        poParameter = loParam

    End Sub
    
    ''' <summary>
    ''' When a tenant comes back and a unit is already filled for a different tenant, the unit,
    ''' building and floor are cleared first, since they belonged to the previous tenant. Then the
    ''' tenant name and ID are set. A Nothing return clears the unit, building, floor and tenant,
    ''' and marks the button with PS016.
    ''' </summary>
    Private Sub btnLookupTenant_R_Return_LookUp(poReturnObject As Object) Handles btnLookupTenant.R_Return_LookUp
        Dim loException As New R_Exception

        Try
            If poReturnObject Is Nothing = False Then
                Dim loResult As BPT00400DTO
                loResult = CType(poReturnObject, BPT00400DTO)


                ' Clearing happens only when both conditions hold. Re-picking the same tenant
                ' keeps the unit already chosen.
                If String.IsNullOrWhiteSpace(txtUnit.Text) = False And CType(bsForm.Current, BPT00400DTO)._CTENANT_ID <> loResult._CTENANT_ID Then
                    txtUnit.Text = ""
                    CType(bsForm.Current, BPT00400DTO)._CUNIT_TYPE = ""
                    txtBuilding.Text = ""
                    CType(bsForm.Current, BPT00400DTO)._CBUILDING_ID = ""
                    txtFloor.Text = ""
                    CType(bsForm.Current, BPT00400DTO)._CFLOOR_ID = ""
                End If

                'Tenant
                txtTenant.Text = loResult._CTENANT_NAME
                CType(bsForm.Current, BPT00400DTO)._CTENANT_ID = loResult._CTENANT_ID

                loResult = Nothing
                ' An empty string removes any earlier error marker from the button.
                ErrorProvider.SetError(btnLookupTenant, "")
            Else

                Dim loResult As BPT00400DTO
                loResult = CType(poReturnObject, BPT00400DTO)

                'Unit Type
                txtUnit.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CUNIT_TYPE = ""
                'Building
                txtBuilding.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CBUILDING_ID = ""
                'Floor
                txtFloor.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CFLOOR_ID = ""
                'Tenant
                txtTenant.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CTENANT_ID = ""

                loResult = Nothing
                ' The message is attached to the lookup button through ErrorProvider instead of
                ' being thrown, so the form stays usable.
                ErrorProvider.SetError(btnLookupTenant, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS016"))
            End If

        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' After a Yes on the confirmation, the current record is stamped with session values and its
    ''' reference date is rebuilt as a string. It is then passed to doApproveProcess. When no
    ''' exception occurs, "Success" is shown and the grid is refreshed.
    ''' </summary>
    Private Sub btnApprove_Click(sender As System.Object, e As System.EventArgs) Handles btnApprove.Click
        Dim loEx As R_Exception
        Dim loCurrentRec As BPT00400DTO
        loEx = New R_Exception

        ' The record is taken from the binding source, so the changes below are made on the bound
        ' object itself.
        loCurrentRec = CType(bsForm.Current, BPT00400DTO)

        Try
            
            Dim loMsgRes As DialogResult
            loMsgRes = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion"), "", MessageBoxButtons.YesNo)
            If loMsgRes = Windows.Forms.DialogResult.Yes Then
                With loCurrentRec
                    ._CUSER_ID = gcUserId
                    ._CCOMPANY_ID = gcCompanyId
                    ._CLANG_ID = gcLanguageId
                    ' This reverses the get-record conversion, turning the DateTime back into a
                    ' string using format 3 so the service receives the reference date in string
                    ' form.
                    ._CREFERENCE_DATE = setStringFromDateTime(._DREFERENCE_DATE, 3)
                End With
                doApproveProcess(loCurrentRec)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors approve, with its own confirmation text and doRejectProcess as the final step.
    ''' </summary>
    Private Sub btnReject_Click(sender As System.Object, e As System.EventArgs) Handles btnReject.Click
        Dim loEx As R_Exception
        Dim loCurrentRec As BPT00400DTO
        loEx = New R_Exception

        loCurrentRec = CType(bsForm.Current, BPT00400DTO)

        Try

            Dim loMsgRes As DialogResult
            loMsgRes = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion2"), "", MessageBoxButtons.YesNo)
            If loMsgRes = Windows.Forms.DialogResult.Yes Then
                With loCurrentRec
                    ._CUSER_ID = gcUserId
                    ._CCOMPANY_ID = gcCompanyId
                    ._CLANG_ID = gcLanguageId
                    ._CREFERENCE_DATE = setStringFromDateTime(._DREFERENCE_DATE, 3)
                End With
                doRejectProcess(loCurrentRec)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared lookup form. The sender flag "BPL00100" is passed with the selected
    ''' property detail and language. The tenant ID is sent only while the tenant box shows a name;
    ''' otherwise an empty string is sent.
    ''' </summary>
    Private Sub btnLookupUnit_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupUnit.R_Before_Open_Form
        Dim loParameter As BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO

        loParameter = New BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO
        loParameter._CLOOKUPSENDERFLAG = "BPL00100"
        loParameter._CPROPERTY_ID = cmbPropertyDetail.SelectedValue
        ' bsForm.Current is read late-bound here, without the cast to BPT00400DTO used elsewhere.
        loParameter._CTENANT_ID = IIf(String.IsNullOrWhiteSpace(txtTenant.Text) = False, bsForm.Current._CTENANT_ID, "")
        loParameter._CLANG_ID = gcLanguageId

        poTargetForm = New BIMASAKTI_LookUp.LookupForm
        poParameter = loParameter
    End Sub

    ''' <summary>
    ''' A returned row fills unit type, building, floor and tenant, both the display text and the
    ''' DTO IDs. Picking a unit can therefore replace a tenant chosen earlier. A Nothing return
    ''' clears all four and marks the button with PS0171.
    ''' </summary>
    Private Sub btnLookupUnit_R_Return_LookUp(poReturnObject As Object) Handles btnLookupUnit.R_Return_LookUp
        Dim loException As R_Exception
        loException = New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loReturnObject As NorroFen.LookUpUnitListDTO
                ' The Object is assigned straight to NorroFen.LookUpUnitListDTO, so a return of
                ' any other type fails here and is caught below.
                loReturnObject = poReturnObject
                'Unit Type
                txtUnit.Text = loReturnObject.CUNIT_TYPE_NAME
                CType(bsForm.Current, BPT00400DTO)._CUNIT_TYPE = loReturnObject.CUNIT_TYPE
                'Building
                txtBuilding.Text = loReturnObject.CBUILDING_NAME
                CType(bsForm.Current, BPT00400DTO)._CBUILDING_ID = loReturnObject.CBUILDING_ID
                'Floor
                txtFloor.Text = loReturnObject.CFLOOR_NAME
                CType(bsForm.Current, BPT00400DTO)._CFLOOR_ID = loReturnObject.CFLOOR_ID
                'Tenant
                txtTenant.Text = loReturnObject.CTENANT_NAME
                CType(bsForm.Current, BPT00400DTO)._CTENANT_ID = loReturnObject.CTENANT_ID

                loReturnObject = Nothing

                ' A successful pick removes any earlier error marker from the unit lookup button.
                ErrorProvider.SetError(btnLookupUnit, "")
            Else
                Dim loReturnObject As NorroFen.LookUpUnitListDTO
                loReturnObject = poReturnObject
                'Unit Type
                txtUnit.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CUNIT_TYPE = ""
                'Building
                txtBuilding.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CBUILDING_ID = ""
                'Floor
                txtFloor.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CFLOOR_ID = ""
                'Tenant
                txtTenant.Text = ""
                CType(bsForm.Current, BPT00400DTO)._CTENANT_ID = ""

                loReturnObject = Nothing

                ErrorProvider.SetError(btnLookupUnit, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS0171"))
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Works like approve but calls doSubmitProcess, with its own confirmation text. The reference
    ''' date string is not rebuilt before the call.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        Dim loEx As R_Exception
        Dim loCurrentRec As BPT00400DTO

        loEx = New R_Exception
        loCurrentRec = CType(bsForm.Current, BPT00400DTO)

        Try
            Dim loMsgRes As DialogResult
            loMsgRes = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion3"), "", MessageBoxButtons.YesNo)
            If loMsgRes = Windows.Forms.DialogResult.Yes Then
                With loCurrentRec
                    ._CUSER_ID = gcUserId
                    ._CCOMPANY_ID = gcCompanyId
                    ._CLANG_ID = gcLanguageId
                End With
                doSubmitProcess(loCurrentRec)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        Else
            ' This runs whenever no exception was collected, and then the grid is reloaded so the
            ' record's new state shows in the list.
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub
End Class
