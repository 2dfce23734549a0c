' The form takes a product handed over by its master form and lets the user choose a department
' and then a request master, either through lookup forms or by typing codes. It then calls
' AddSRReqMaster on the regular service with the product, department and request master codes. The
' department should be chosen first, because the request master lookup and its description check
' both read txtDeptCode. The LostFocus handlers fetch descriptions for typed codes and mark
' unknown codes through errProvider. The process button sends company, user and the three codes,
' then shows a completion message. Lookup and init errors are rethrown, while LostFocus and
' process errors are displayed on the form.
Imports GSM04300Front.GSM04300RegularServiceRef
Imports GSM04300FrontResources.Resources_Dummy_Class


Public Class GSM043002
    ''' <summary>
    ''' Relative service path that btnProcess_Click passes to R_GetServiceClient to build the
    ''' regular service client.
    ''' </summary>
    Private Const cRegularService As String = "GSM04300Service/GSM04300RegularService/GSM04300RegularService.svc"

#Region "Initialize of My Form"
    ''' <summary>
    ''' Fills the product id and name from the GSM04300DTO passed in by the master form. The cast
    ''' runs before the Try, so only errors raised while filling the text boxes are collected in
    ''' loEx.
    ''' </summary>
    Private Sub GSM043002_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Common.R_Exception
        Dim loSr As GSM04300DTO

        loSr = CType(poParameter, GSM04300DTO)

        Try
            txtPrdctId.Text = loSr.cProductId
            txtPrdctName.Text = loSr.cProductName

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Collected errors are rethrown to whoever raised the init event instead of being shown on
        ' this form.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
#End Region

#Region "Lookup Section"

#Region "Lookup Department"
    ''' <summary>
    ''' Opens the shared LookUpForm and hands it a GENERAL_PUB_DTO that restricts the list to active
    ''' departments of the current company, in the UI language.
    ''' </summary>
    Private Sub btnLookupDept_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupDept.R_Before_Open_Form
        Dim loEx As R_Common.R_Exception
        Dim loLook As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        loEx = New R_Common.R_Exception
        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm

            btnLookupDept.R_Title = R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_LookupDept")

            ' This sender flag selects which list LookUpForm shows, and it matches the GSL00500DTO
            ' cast in btnLookupDept_R_Return_LookUp.
            loLook._cLookUpSenderFlag = "GSL00500"

            loLook._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            loLook._cForeignLanguage = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            loLook._lActive = True

            poParameter = loLook

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' When the lookup returns Nothing, both department boxes keep their current values. Otherwise
    ''' the code is trimmed before it is stored, because later calls send txtDeptCode.Text as it
    ''' stands.
    ''' </summary>
    Private Sub btnLookupDept_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookupDept.R_Return_LookUp
        Dim loEx As R_Common.R_Exception
        Dim loReturn As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL00500DTO
        loEx = New R_Common.R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                loReturn = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL00500DTO)

                txtDeptCode.Text = loReturn.cDeptCode.Trim()
                txtDeptDesc.Text = loReturn.cDeptDesc
                loReturn = Nothing
            Else
                Exit Try
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Lookup Request Master"
    ''' <summary>
    ''' Configures the request master lookup, filtered by company and the department currently in
    ''' txtDeptCode.
    ''' </summary>
    Private Sub btnLookupReqMaster_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupReqMaster.R_Before_Open_Form
        Dim loEx As R_Common.R_Exception
        Dim loLook As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        loEx = New R_Common.R_Exception
        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm

            btnLookupReqMaster.R_Title = R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_LookupReqMast")

            ' Flag matching the ICL01300DTO cast in btnLookupReqMaster_R_Return_LookUp.
            loLook._cLookUpSenderFlag = "ICL01300"

            loLook._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            ' A blank or whitespace department is sent as "~~" instead of an empty string. For
            ' example, "" or "  " becomes "~~", while "D01" is passed through unchanged.
            loLook._cDeptCode = IIf(String.IsNullOrWhiteSpace(txtDeptCode.Text), "~~", txtDeptCode.Text)

            poParameter = loLook

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Copies the chosen request code (trimmed) and its description. A Nothing return leaves both
    ''' boxes as they were.
    ''' </summary>
    Private Sub btnLookupReqMaster_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookupReqMaster.R_Return_LookUp
        Dim loEx As R_Common.R_Exception
        Dim loReturn As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.ICL01300DTO
        loEx = New R_Common.R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                loReturn = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.ICL01300DTO)

                txtReqMasterCode.Text = loReturn.cRequestCode.Trim()
                txtReqMasterDesc.Text = loReturn.cRequestDescription
                loReturn = Nothing
            Else
                Exit Try
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#End Region

#Region "Getting Description After LostFocus"

    'dept desc
    Private Sub txtDeptCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeptCode.LostFocus
        ' Checks a typed department code against the gateway whenever the box loses focus. The
        ' check is only `<> ""`, so a whitespace-only code is still queried. Errors are displayed
        ' rather than thrown, so leaving the box is never blocked.
        Dim lcCompName As String = ""
        Dim loDept As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loEx As New R_Common.R_Exception
        Dim llRtn As Boolean
        Try

            'Description Branch
            If txtDeptCode.Text <> "" Then
                With loDept
                    ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                    ._cForeignLanguage = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
                    ._lActive = True
                    ._cDeptCode = txtDeptCode.Text
                End With

                ' Despite its name, lcCompName receives the department description. A blank result
                ' means the code was not found, so the description is cleared and message PS003 is
                ' attached to txtDeptDesc.
                lcCompName = New RHAPSODY_LookUp.GENERAL_PubServiceGateway().LookUpDepartmentMasterDesc(loDept)
                If String.IsNullOrWhiteSpace(lcCompName) Then
                    txtDeptDesc.Text = ""
                    errProvider.SetError(txtDeptDesc, R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "PS003"))
                Else
                    txtDeptDesc.Text = lcCompName
                    errProvider.SetError(txtDeptDesc, "")
                End If
            Else
                ' An empty code clears both the description and any earlier PS003 mark.
                txtDeptDesc.Text = ""
                errProvider.SetError(txtDeptDesc, "")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        llRtn = (loEx.Haserror)
        If llRtn Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    'req Master desc
    Private Sub txtReqMasterCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReqMasterCode.LostFocus
        ' Validates the typed request code against the department currently in txtDeptCode.
        ' Changing the department later does not re-run this check on its own.
        Dim loServ As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Dim loEx As New R_Common.R_Exception
        Dim lcCompName As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.ICL01300DescDTO
        Dim llRtn As Boolean
        Try

            'Description Branch
            If txtReqMasterCode.Text <> "" Then
                With loServ
                    ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                    ._cDeptCode = txtDeptCode.Text
                    ._cRequestCode = txtReqMasterCode.Text
                End With

                ' The gateway returns a DTO rather than a string. If it returns Nothing, reading
                ' cRequestDescription throws, and the Catch below displays that error.
                lcCompName = New RHAPSODY_LookUp.HOTEL_PubServiceGateway().LookUpICRequestMasterDesc(loServ)
                If String.IsNullOrWhiteSpace(lcCompName.cRequestDescription) Then
                    txtReqMasterDesc.Text = ""
                    errProvider.SetError(txtReqMasterDesc, R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "PS003"))
                Else
                    txtReqMasterDesc.Text = lcCompName.cRequestDescription
                    errProvider.SetError(txtReqMasterDesc, "")
                End If
            Else
                txtReqMasterDesc.Text = ""
                errProvider.SetError(txtReqMasterDesc, "")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        llRtn = (loEx.Haserror)
        If llRtn Then
            Me.R_DisplayException(loEx)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sends the current company, user and the three codes to AddSRReqMaster. The fields are not
    ''' checked before the call, so an empty department or request code is sent as "".
    ''' </summary>
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        ' The client is created outside the Try, so a failure here is not caught by this handler.
        Dim loClient As GSM04300RegularServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(R_FrontEnd.e_ServiceClientType.Regular, cRegularService)
        Dim loEx As New R_Common.R_Exception
        Dim loParam As New GSM04300DTO
        Dim llRtn As Boolean

        Try
            With loParam

                .cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                .cUserId = R_FrontEnd.R_GlobalVar.UserId
                .cProductId = txtPrdctId.Text
                .cDeptCode = txtDeptCode.Text
                .cReqMasterCode = txtReqMasterCode.Text

            End With

            ' The completion message is shown only after the call and Close both succeed.
            loClient.AddSRReqMaster(loParam)
            loClient.Close()

            R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_complete"),
                                                                R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_message"))
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            ' A service-side fault carries a list of R_ServiceExceptions in Detail. Adding them to
            ' ErrorList keeps each one as a separate displayed error.
            loEx.ErrorList.AddRange(DirectCast(ex, System.ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)).Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            ' Other SOAP faults, and any remaining exceptions below, are added whole.
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                ' On success Close has already run, so this closes the client, or aborts a faulted
                ' one, only on the failure paths.
                If loClient.State = ServiceModel.CommunicationState.Faulted Then
                    loClient.Abort()
                ElseIf loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        ' Errors are shown on the form instead of being rethrown, so the form stays open for the
        ' user to correct the input.
        llRtn = (loEx.Haserror)
        If llRtn Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

End Class
