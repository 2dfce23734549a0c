' Sets up a product's request master entry. The caller hands in a product, and the user picks a
' department and a request master, either through lookup forms or by typing codes. The department
' code limits the request master lookup and the request master check. Codes typed by hand are
' checked when their box loses focus, by fetching a description from a gateway. The process button
' sends company, user, product, department and request master codes to the regular service to add
' the entry. Errors are gathered in an R_Exception and then either thrown back to the caller or
' shown to the user.
Imports R_Common
Imports R_FrontEnd
Imports CrystalDecisions.CrystalReports.Engine
Imports GSM04300Common

Public Class GSM043003
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Relative service path given to R_ServiceClientWrapper when the process button builds its
    ''' regular service client.
    ''' </summary>
    Const cRegularService As String = "GSM04300Service/GSM04300RegularService/GSM04300RegularService.svc"

    ''' <summary>
    ''' Fills the read-only product boxes from the caller's parameter. The conversion from Object
    ''' sits before the Try, so a parameter of another type raises its error directly rather than
    ''' through loEx.
    ''' </summary>
    Private Sub GSM043003_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        Dim loEx As New R_Exception
        Dim loParam As GSM04300RegularServiceRef.GSM04300DTO = poParameter

        Try
            Me.txtPrdctId.Text = loParam.cProductId
            Me.txtPrdctName.Text = loParam.cProductName

        Catch ex As Exception
            loEx.Add(ex)
        End Try


        ' Rethrows the gathered errors to whoever raised R_Init_From_Master, instead of showing
        ' them here.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub


#Region "Lookup"
    'LookUp Department'
    Private Sub btnLookupDept_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupDept.R_Before_Open_Form
        ' Parameter for the shared LookUpForm. The sender flag set below chooses which list the
        ' form shows, and the return handler expects a GSL00500DTO back.
        Dim loRtn As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loException As New R_Exception

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm()
            Me.btnLookupDept.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_LookupDept")

            loRtn._cLookUpSenderFlag = "GSL00500"
            loRtn._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            loRtn._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName

            ' Asks the lookup to list active departments only.
            loRtn._lActive = True

            poParameter = loRtn

        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' A Nothing return, as when the lookup is closed without a choice, exits and leaves both
    ''' department boxes as they were.
    ''' </summary>
    Private Sub btnLookupDept_R_Return_LookUp(poReturnObject As Object) Handles btnLookupDept.R_Return_LookUp
        Dim loReturn As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL00500DTO
        Dim loException As New R_Common.R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                loReturn = DirectCast(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL00500DTO)

                ' The code is trimmed before display, while the description is shown exactly as
                ' returned.
                txtDeptCode.Text = loReturn.cDeptCode.Trim()
                txtDeptDesc.Text = loReturn.cDeptDesc

                loReturn = Nothing
            Else
                Exit Sub
            End If

        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    'LookUp Request Master'
    Private Sub btnLookupReqMaster_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupReqMaster.R_Before_Open_Form
        ' Parameter for the request master lookup, which is paired with PJL01100DTO in the return
        ' handler.
        Dim loRtn As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Dim loException As New R_Exception

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm()
            Me.btnLookupReqMaster.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_LookupReqMast")

            loRtn._cLookUpSenderFlag = "PJL01100"
            loRtn._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            ' Limits the list to the chosen department. A blank or whitespace-only box, such as "
            ' ", sends "~~" instead. Other text is sent as typed, without trimming.
            loRtn._cDeptCode = IIf(String.IsNullOrWhiteSpace(txtDeptCode.Text), "~~", txtDeptCode.Text)

            poParameter = loRtn

        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Same pattern as the department return: a Nothing return exits, otherwise the code is trimmed
    ''' and the description is copied.
    ''' </summary>
    Private Sub btnLookupReqMaster_R_Return_LookUp(poReturnObject As Object) Handles btnLookupReqMaster.R_Return_LookUp
        Dim loReturn As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.PJL01100DTO
        Dim loException As New R_Common.R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                loReturn = DirectCast(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.PJL01100DTO)

                txtReqMasterCode.Text = loReturn.cRequestCode.Trim()
                txtReqMasterDesc.Text = loReturn.cRequestDescription

                loReturn = Nothing
            Else
                Exit Sub
            End If

        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Validating"
    ''' <summary>
    ''' Checks a typed department code by asking the gateway for its description. An empty box
    ''' clears both the description and its error marker.
    ''' </summary>
    Private Sub txtDeptCode_LostFocus(sender As Object, e As EventArgs) Handles txtDeptCode.LostFocus
        Dim loerror As New R_Common.R_Exception
        Dim loVariable As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim lcResult As String = ""
        Try
            If txtDeptCode.Text <> "" Then
                With loVariable
                    ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                    ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
                    ._lActive = True
                    ._cDeptCode = txtDeptCode.Text
                End With
                Dim loClass As New RHAPSODY_LookUp.GENERAL_PubServiceGateway
                lcResult = loClass.LookUpDepartmentMasterDesc(loVariable)
                ' A blank or whitespace description counts as not found: the description box is
                ' cleared and message PS003 is set as its error.
                If String.IsNullOrWhiteSpace(lcResult) = True Then
                    txtDeptDesc.Text = ""
                    Me.errProvider.SetError(txtDeptDesc, R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "PS003"))
                Else
                    txtDeptDesc.Text = lcResult
                    Me.errProvider.SetError(txtDeptDesc, "")
                End If
            Else
                txtDeptDesc.Text = ""
                Me.errProvider.SetError(txtDeptDesc, "")
            End If
        Catch ex As Exception
            loerror.Add(ex)
        End Try
        If loerror.Haserror Then
            ' Errors are shown rather than thrown, so a failing lookup does not break the focus
            ' change that raised this event.
            R_DisplayException(loerror)
        End If
    End Sub

    ''' <summary>
    ''' Checks a typed request master code against the department box's current text. Unlike the
    ''' lookup, a blank department is sent as it is, not as "~~".
    ''' </summary>
    Private Sub txtReqMasterCode_LostFocus(sender As Object, e As EventArgs) Handles txtReqMasterCode.LostFocus
        Dim loerror As New R_Common.R_Exception
        Dim loVariable As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Dim llcResult As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.ICL01300DescDTO
        Try
            If txtReqMasterCode.Text <> "" Then
                With loVariable
                    ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                    ._cDeptCode = Me.txtDeptCode.Text
                    ._cRequestCode = Me.txtReqMasterCode.Text
                End With

                Dim loClass As New RHAPSODY_LookUp.HOTEL_PubServiceGateway
                llcResult = loClass.LookUpICRequestMasterDesc(loVariable)
                ' If the gateway returns Nothing, reading cRequestDescription throws. The Catch
                ' below gathers that error and it is displayed.
                If String.IsNullOrWhiteSpace(llcResult.cRequestDescription) = True Then
                    txtReqMasterDesc.Text = ""
                    Me.errProvider.SetError(txtReqMasterDesc, R_Common.R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "PS003"))
                Else
                    txtReqMasterDesc.Text = llcResult.cRequestDescription
                    Me.errProvider.SetError(txtReqMasterDesc, "")
                End If
            Else
                txtReqMasterDesc.Text = ""
                Me.errProvider.SetError(txtReqMasterDesc, "")
            End If

        Catch ex As Exception
            loerror.Add(ex)
        End Try
        If loerror.Haserror Then
            R_DisplayException(loerror)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sends the current codes to the service whether or not the LostFocus checks flagged them,
    ''' then shows a completion message.
    ''' </summary>
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loEx As New R_Common.R_Exception()
        ' The client is created outside the Try, so a failure here is not gathered into loEx.
        Dim loClass As GSM04300RegularServiceRef.GSM04300RegularServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM04300RegularServiceRef.IGSM04300RegularService, GSM04300RegularServiceRef.GSM04300RegularServiceClient)(e_ServiceClientType.RegularService, cRegularService)
        Dim loGSM004path As New GSM04300RegularServiceRef.GSM04300DTO
        Try
            With loGSM004path
                .cCompanyId = R_GlobalVar.CompId
                .cUserId = R_GlobalVar.UserId
                .cProductId = Me.txtPrdctId.Text
                .cDeptCode = txtDeptCode.Text
                .cReqMasterCode = Me.txtReqMasterCode.Text
            End With

            loClass.AddPJReqMaster(loGSM004path)
            ' Closes after a successful call. The Finally block covers every path that does not
            ' reach this line.
            loClass.Close()
            R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_complete"), R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_message"))
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' A faulted channel is aborted instead of closed. A channel left open because an
            ' exception struck before the Close call is closed here.
            If loClass IsNot Nothing Then
                If loClass.State = ServiceModel.CommunicationState.Faulted Then
                    loClass.Abort()
                ElseIf loClass.State <> ServiceModel.CommunicationState.Closed Then
                    loClass.Close()
                End If
                loClass = Nothing
            End If
        End Try
        ' Any gathered error is shown on the form, and the completion message has not appeared
        ' because the exception skipped it.
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub
End Class
