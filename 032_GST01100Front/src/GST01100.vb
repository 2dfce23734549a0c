' A popup form that picks the approval user for an approval code and company passed in by its
' owner form. On init it asks the service whether approval applies, which user holds the right,
' and the approval description. It then either fixes a preset approver with the inputs locked, or
' opens user and password entry. Process checks typed credentials only in the entry case, then
' returns the approval user to the owner with OK. Cancel, or closing without a button, returns
' Cancel. Each service call opens its own TCP client, closes it on success and aborts it
' otherwise.
Imports ClientHelper
Imports System.ServiceModel
Public Class GST01100
    Private Const cServiceName As String = "GST01100Service/GST01100Service.svc"
    ''' <summary>
    ''' These are read from global state when the form instance is built. userId and langId go into
    ''' every init lookup as login and language.
    ''' </summary>
    Private Property compId = R_FrontEnd.R_GlobalVar.CompId
    Private Property userId = R_FrontEnd.R_GlobalVar.UserId
    Private Property langId = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    Private Property P_CAPPROVAL_CODE As String = ""
    Private Property P_CCOMPANY_ID As String = ""
    Private Property VAR_CAPPROVAL_USER As String = ""
    Private Property P_CAPPROVAL_USER As String = ""
    ''' <summary>
    ''' True means the user must type credentials, and Process validates them. False means the
    ''' approver came preset from the service.
    ''' </summary>
    Private Property VAR_LINPUT As Boolean = False
    ''' <summary>
    ''' Set by Cancel and Process before they close the form, so the closing handler does not
    ''' overwrite their result with its own Cancel result.
    ''' </summary>
    Private Property glButtonClick As Boolean = False

    ''' <summary>
    ''' Runs on every close. Only a close without a button, such as the window's close box, reaches
    ''' the body, which returns an empty DTO and Cancel to the owner.
    ''' </summary>
    Private Sub GST01100_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        If glButtonClick = False Then
            Dim loResult As New GST01100ServiceRef.GST01100DTO
            CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpEntityResult(loResult)
            CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(Windows.Forms.DialogResult.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' poParameter is late-bound and must expose _cApprovalCode and _cCompanyId. When it is
    ''' Nothing, both buttons are disabled, so closing the window is the only way out and returns
    ''' Cancel.
    ''' </summary>
    Private Sub GST01100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loResult As New GST01100ServiceRef.GST01100DTO
        Dim loUserRight As New GST01100ServiceRef.GST01100DTO
        Dim loExc As R_Common.R_Exception
        Dim loApproval As New GST01100ServiceRef.GST01100DTO
        Dim loUser As New GST01100ServiceRef.GST01100DTO
        loExc = New R_Common.R_Exception

        If Not (poParameter Is Nothing) Then
            P_CAPPROVAL_CODE = poParameter._cApprovalCode
            P_CCOMPANY_ID = poParameter._cCompanyId

            With loApproval
                ._cCompanyId = P_CCOMPANY_ID
                ._cApprovalCode = P_CAPPROVAL_CODE
                ._cLoginId = userId
                ._cLangId = langId
            End With

            ' The three lookups run in this order before any control changes. Errors collected
            ' inside each one go to ThrowExceptionIfErrors there, not to loExc here.
            loResult = CheckApprovalUser(loApproval)
            loUserRight = CheckUserRight(loApproval)
            txtApprovalDesc.Text = GetApprovalDescription(loApproval)

            ' Only whether CheckApprovalUser returned Nothing is used here. Nothing leads to error
            ' PS001 with Process disabled, leaving Cancel as the exit.
            If Not (loResult Is Nothing) Then
                ' A missing user-right record is treated like a right with no user: credentials
                ' must be typed in.
                If Not (loUserRight Is Nothing) Then
                    ' VAR_LINPUT becomes True only when no approval user is returned; a preset
                    ' approver leaves it False, and Process then skips both validations.
                    If Not (loUserRight._cApprovalUser Is Nothing) Then
                        VAR_CAPPROVAL_USER = loUserRight._cApprovalUser
                        P_CAPPROVAL_USER = VAR_CAPPROVAL_USER

                        VAR_LINPUT = False
                        txtUserId.Text = VAR_CAPPROVAL_USER

                        txtUserId.Enabled = False
                        txtPassword.Enabled = False
                    Else
                        VAR_CAPPROVAL_USER = ""
                        VAR_LINPUT = True
                        txtUserId.Text = VAR_CAPPROVAL_USER
                        txtUserId.Enabled = True
                        txtPassword.Enabled = True
                    End If

                Else
                    VAR_CAPPROVAL_USER = ""
                    VAR_LINPUT = True

                    txtUserId.Text = VAR_CAPPROVAL_USER

                    txtUserId.Enabled = True
                    txtPassword.Enabled = True

                End If
            Else
                loExc.Add(R_Common.R_Utility.R_GetError(GetType(GST01100FrontResources.Resources_Dummy_Class), "PS001"))

                VAR_CAPPROVAL_USER = ""
                P_CAPPROVAL_USER = VAR_CAPPROVAL_USER

                loUser._cApprovalUser = P_CAPPROVAL_USER

                If loExc.Haserror Then
                    R_DisplayException(loExc)
                    btnProcess.Enabled = False

                End If
            End If
        Else
            btnCancel.Enabled = False
            btnProcess.Enabled = False
        End If

        ' The title is set from the "_approval" resource message in every branch, including the
        ' Nothing-parameter branch.
        Me.Text = R_Common.R_Utility.R_GetMessage(GetType(GST01100FrontResources.Resources_Dummy_Class), "_approval")

    End Sub

    ''' <summary>
    ''' Returns the service's DTO. Errors are gathered into one R_Exception: a fault carrying
    ''' R_ServiceExceptions adds each server exception, and any other fault or exception adds itself
    ''' as one entry.
    ''' </summary>
    Private Function CheckApprovalUser(poParam As GST01100ServiceRef.GST01100DTO) As GST01100ServiceRef.GST01100DTO
        Dim loResult As GST01100ServiceRef.GST01100DTO
        Dim loEx As R_Common.R_Exception
        Dim loClient As GST01100ServiceRef.GST01100ServiceClient

        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GST01100ServiceRef.IGST01100Service, GST01100ServiceRef.GST01100ServiceClient)(R_FrontEnd.e_ServiceClientType.ServiceClientTcp,
                                                                                                                                                        cServiceName)
        loEx = New R_Common.R_Exception
        loResult = New GST01100ServiceRef.GST01100DTO

        Try
            loResult = loClient.CheckApprovalUser(poParam)
            loClient.Close()

        Catch fex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As FaultException
            loEx.Add(fex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' After a successful Close the state is Closed and this is skipped. If the call or
            ' Close threw, the channel is aborted so it is not left open.
            If loClient.State <> CommunicationState.Closed Then loClient.Abort()
        End Try

        If (loEx.Haserror) Then
            ' Reached only when a catch added an error. In that case loResult still holds the
            ' empty DTO made above.
            loEx.ThrowExceptionIfErrors()
        End If

        Return loResult

    End Function

    ''' <summary>
    ''' Uses the same client and error pattern as CheckApprovalUser. The returned _cApprovalUser
    ''' decides in init whether the approver is preset or typed.
    ''' </summary>
    Private Function CheckUserRight(poParam As GST01100ServiceRef.GST01100DTO) As GST01100ServiceRef.GST01100DTO
        Dim loResult As GST01100ServiceRef.GST01100DTO
        Dim loEx As R_Common.R_Exception
        Dim loClient As GST01100ServiceRef.GST01100ServiceClient

        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GST01100ServiceRef.IGST01100Service, GST01100ServiceRef.GST01100ServiceClient)(R_FrontEnd.e_ServiceClientType.ServiceClientTcp,
                                                                                                                                                        cServiceName)
        loEx = New R_Common.R_Exception
        loResult = New GST01100ServiceRef.GST01100DTO

        Try
            loResult = loClient.CheckUserRight(poParam)
            loClient.Close()

        Catch fex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As FaultException
            loEx.Add(fex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> CommunicationState.Closed Then loClient.Abort()
        End Try

        If (loEx.Haserror) Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return loResult

    End Function

    ''' <summary>
    ''' Returns the description, or the approval code when the description is blank. For example,
    ''' code "AP1" with description "  " yields "AP1". If the service returns Nothing, or a call
    ''' fails before the assignment, lcResult stays "".
    ''' </summary>
    Private Function GetApprovalDescription(poParam As GST01100ServiceRef.GST01100DTO) As String
        Dim loClient As GST01100ServiceRef.GST01100ServiceClient
        Dim loEx As R_Common.R_Exception
        Dim loResult As GST01100ServiceRef.GST01100DTO
        Dim lcResult As String

        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GST01100ServiceRef.IGST01100Service, GST01100ServiceRef.GST01100ServiceClient)(R_FrontEnd.e_ServiceClientType.ServiceClientTcp,
                                                                                                                                                        cServiceName)
        loEx = New R_Common.R_Exception
        loResult = New GST01100ServiceRef.GST01100DTO
        lcResult = ""

        Try
            loResult = loClient.GetApprovalDescription(poParam)
            loClient.Close()

            If Not loResult Is Nothing Then
                ' IIf evaluates both branches and returns Object, which is converted to String on
                ' assignment.
                lcResult = IIf(String.IsNullOrWhiteSpace(loResult._cApprovalDesc), poParam._cApprovalCode, loResult._cApprovalDesc)
            End If

        Catch fex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As FaultException
            loEx.Add(fex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> CommunicationState.Closed Then loClient.Abort()
        End Try

        If (loEx.Haserror) Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return lcResult

    End Function

    ''' <summary>
    ''' Adds to the caller's exception instead of raising, so Process can show this error and the
    ''' password error together.
    ''' </summary>
    Private Sub UserValidation(poParam As GST01100ServiceRef.GST01100DTO, ByRef poException As R_Common.R_Exception)
        Dim loClient As GST01100ServiceRef.GST01100ServiceClient
        Dim loEx As R_Common.R_Exception
        Dim llRtn As Integer

        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GST01100ServiceRef.IGST01100Service, GST01100ServiceRef.GST01100ServiceClient)(R_FrontEnd.e_ServiceClientType.ServiceClientTcp,
                                                                                                                                                        cServiceName)
        ' loEx refers to the caller's object, so anything added here is visible after the call.
        loEx = poException

        Try
            llRtn = loClient.Validation(poParam)
            loClient.Close()

            ' Only 0 counts as failure; any other return value passes.
            If llRtn = 0 Then
                loEx.Add(R_Common.R_Utility.R_GetError(GetType(GST01100FrontResources.Resources_Dummy_Class), "PS003"))
            End If

        Catch fex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As FaultException
            loEx.Add(fex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> CommunicationState.Closed Then loClient.Abort()
        End Try

    End Sub

    ''' <summary>
    ''' Checks the typed password through U_GlobalVar as R_IGlobalVarInitiator, against the global
    ''' company and security parameter rather than P_CCOMPANY_ID.
    ''' </summary>
    Private Sub UserPasswordValidation(pcUser As String, pcPassword As String, ByRef poException As R_Common.R_Exception)
        Dim ResultLogin As Boolean
        Dim loGlobalVar As New U_GlobalVar
        Dim loIni As R_FrontEnd.R_IGlobalVarInitiator
        Dim loEx As R_Common.R_Exception

        loIni = CType(loGlobalVar, R_FrontEnd.R_IGlobalVarInitiator)

        loEx = poException

        Try
            ResultLogin = loIni.Get_LoginValidation(R_FrontEnd.R_GlobalVar.SecurityParameter,
                                                    R_FrontEnd.R_GlobalVar.CompId,
                                                    pcUser,
                                                    pcPassword)

            If Not ResultLogin Then
                loEx.Add(R_Common.R_Utility.R_GetError(GetType(GST01100FrontResources.Resources_Dummy_Class), "PS002"))
            End If

        Catch ex As Exception
            ' An exception during the check gives the same PS002 error as a rejected login, so the
            ' user sees no difference between the two.
            loEx.Add(R_Common.R_Utility.R_GetError(GetType(GST01100FrontResources.Resources_Dummy_Class), "PS002"))
        End Try

    End Sub

    ''' <summary>
    ''' Returns a DTO whose approval user is "" with a Cancel result.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Dim loResult As New GST01100ServiceRef.GST01100DTO
        With loResult
            ._cApprovalUser = ""
        End With

        CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpEntityResult(loResult)
        ' This must be set before Me.Close, which raises the closing handler. That handler would
        ' otherwise post its own Cancel result.
        glButtonClick = True
        CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(Windows.Forms.DialogResult.Cancel)
        Me.Close()
    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loExc As New R_Common.R_Exception
        Dim loUserRight As New GST01100ServiceRef.GST01100DTO
        Dim loResult As New GST01100ServiceRef.GST01100DTO

        With loUserRight
            ._cCompanyId = P_CCOMPANY_ID
            ._cApprovalCode = P_CAPPROVAL_CODE
            ' Holds either the preset approver shown in the disabled box or the user typed in.
            ._cApprovalUser = txtUserId.Text
        End With

        ' A preset approver skips both checks. When entry is open, both checks run even if the
        ' first fails, so all errors appear in one message.
        If VAR_LINPUT = True Then

            UserPasswordValidation(txtUserId.Text, txtPassword.Text, loExc)

            UserValidation(loUserRight, loExc)
        End If

        ' On any error the form stays open, so the user can correct the credentials and press
        ' Process again.
        If loExc.Haserror = True Then
            R_DisplayException(loExc)
        Else
            With loResult
                ._cApprovalUser = txtUserId.Text
            End With

            ' The owner receives only the approval user. The password is never passed back.
            CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpEntityResult(loResult)
            glButtonClick = True
            CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(Windows.Forms.DialogResult.OK)
            Me.Close()

        End If

    End Sub

End Class
