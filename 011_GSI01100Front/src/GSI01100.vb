' A form that lists approval log entries for a module, filtered by module, activity (approval
' code), user and a date range. Initialisation from the master form takes the company and
' reference number from the passed DTO and fills the module combo from the streaming service. The
' two lookup buttons open LookUpForm with a sender flag and copy back the picked code and
' description. LostFocus on each code box re-validates typed codes through a gateway and shows an
' ErrorProvider message when nothing is found. Refresh gathers the filters into the VAR_ fields
' and a DTO and hands it to the grid, whose R_ServiceGetListRecord handler sends every filter as
' streaming context before calling getLogByModule.
Imports R_Common
Imports R_FrontEnd

Imports GSI01100Common
Imports System.ServiceModel
Imports RHAPSODY_LookUp
Imports System.ServiceModel.Channels

Public Class GSI01100
    'service name
    Const cServiceName As String = "GSI01100Service/GSI01100Service/GSI01100Service.svc"
    Const cServiceNameStreaming As String = "GSI01100Service/GSI01100StreamingService/GSI01100StreamingService.svc"
    Const cRHAPSODY_PUB_DTOServiceName As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_Service.svc"
    Const cRHAPSODY_PUB_DTOStreamingServiceName As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_StreamingService.svc"

    Private Resources As New GSI01100FrontResources.Resources_Dummy_Class
    ''' <summary>
    ''' These read the global session values once, when the form is constructed; langId holds the
    ''' two-letter UI language name, for example "en".
    ''' </summary>
    Private Property compId() As Object = R_FrontEnd.R_GlobalVar.CompId
    Private Property userId() As Object = R_FrontEnd.R_GlobalVar.UserId
    Private Property langId() As Object = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    ''' <summary>
    ''' Starts as the session company but is replaced by the master parameter in init;
    ''' VAR_REFERENCE_NO stays Nothing unless the master supplies it, and either value is what
    ''' Refresh later sends.
    ''' </summary>
    Dim VAR_COMPANY_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim VAR_REFERENCE_NO As String
    Dim VAR_CMODULE As String = ""
    Dim VAR_CAPPROVAL_CODE As String = ""
    Dim VAR_USER_ID As String = ""
    ''' <summary>
    ''' Either the string from setStringFromDateTime for the picker value, or empty when the picker
    ''' shows no text.
    ''' </summary>
    Dim VAR_CFROM_DATE As String = ""
    Dim VAR_CTO_DATE As String = ""
    Dim VAR_CMODULE_DESC As String = ""

    Private Sub GSI01100_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loGsmCust As GSI01100ServiceRef.GSI01100ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSI01100ServiceRef.IGSI01100Service, GSI01100ServiceRef.GSI01100ServiceClient)(e_ServiceClientType.NormalService, cServiceName)
        Dim loParam As New GSI01100ServiceRef.GSI01100DTO
        Dim loReturn As RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO()

        ' With no parameter, the session company is kept and the reference number remains Nothing.
        If poParameter IsNot Nothing Then
            ' CType throws InvalidCastException if the master passes any other type.
            With CType(poParameter, GSI01100ServiceRef.GSI01100DTO)
                VAR_COMPANY_ID = ._cCompanyId
                VAR_REFERENCE_NO = ._cReferenceNo
            End With
        End If

        ''call combo Type
        loParam._cCompanyId = VAR_COMPANY_ID
        loParam._cLangId = langId
        ' The combo is filled synchronously here, so a service failure in getComboList surfaces
        ' during form initialisation.
        bsModuleCombobox.DataSource = getComboList(loParam)
        ''set look up title
        btnLookActivity.R_Title = R_Utility.R_GetMessage(GetType(GSI01100FrontResources.Resources_Dummy_Class), "_btnlookActivity", Nothing, "")
        btnLookUser.R_Title = R_Utility.R_GetMessage(GetType(GSI01100FrontResources.Resources_Dummy_Class), "_btnlookUser", Nothing, "")
        loGsmCust.Close()
    End Sub

    Private Sub PredefinedDock_R_InstantiateDock(ByRef poTargetForm As R_FrontEnd.R_FormBase) Handles PredefinedDock.R_InstantiateDock

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Company and language travel as streaming context rather than call arguments, so both must be
    ''' set before getComboList is invoked. Only cCode and cDescription are copied. There is no
    ''' Catch: service errors propagate to the caller after Finally has closed the client.
    ''' </summary>
    Private Function getComboList(ByVal poParam As GSI01100ServiceRef.GSI01100DTO) As List(Of GSI01100Common.GSI01100ComboBoxDTO)
        Dim loClient As GSI01100StreamingServiceRef.GSI01100StreamingServiceClient
        Dim loRtn As List(Of GSI01100Common.GSI01100ComboboxDTO)
        Dim loRtnTemp As List(Of GSI01100Common.GSI01100ComboboxDTO)
        Dim loResultMessage As ServiceModel.Channels.Message
        Dim loResultData As System.Collections.Generic.IEnumerable(Of Byte())

        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSI01100StreamingServiceRef.IGSI01100StreamingService, GSI01100StreamingServiceRef.GSI01100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceNameStreaming)

        loRtn = New List(Of GSI01100Common.GSI01100ComboboxDTO)

        Call R_Utility.R_SetStreamingContext("cCompanyId", poParam._cCompanyId)
        Call R_Utility.R_SetStreamingContext("cLangId", poParam._cLangId)

        Try
            loResultMessage = loClient.getComboList()

        loResultData = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
        loRtnTemp = R_Utility.R_CombineData(Of GSI01100Common.GSI01100ComboboxDTO)(loResultData)

        ' Copying stops at the first Nothing entry, so items after it are dropped; for example [A,
        ' B, Nothing, C] yields [A, B].
        For Each loRtnListTemp As GSI01100Common.GSI01100ComboboxDTO In loRtnTemp
            If loRtnListTemp IsNot Nothing Then
                loRtn.Add(New GSI01100Common.GSI01100ComboboxDTO With {.cCode = loRtnListTemp.cCode, _
                                                                       .cDescription = loRtnListTemp.cDescription})
            Else
                Exit For
            End If
        Next

        Finally
            ' Close is skipped when the channel already reports Closed, and the reference is
            ' cleared either way.
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        Return loRtn

    End Function
#Region "handle Look Up"
    ''' <summary>
    ''' The activity lookup is scoped by sender flag "GSL01100" and by the module selected in
    ''' ddlModule at the moment the button is pressed.
    ''' </summary>
    Private Sub btnLookActivity_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookActivity.R_Before_Open_Form
        poTargetForm = New LookUpForm
        Dim loParam As RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO()
        loParam._cLookUpSenderFlag = "GSL01100"
        loParam._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
        loParam._cModuleId = ddlModule.SelectedValue
        loParam._cForeignLanguage = R_FrontEnd.R_GlobalVar.GsLanguageCulture

        poParameter = loParam
    End Sub

    ''' <summary>
    ''' poReturnObject is typed Object, so cApprovalCode and cApprovalDesc are resolved late at run
    ''' time; the returned object must expose those members. A value picked from the lookup is taken
    ''' as valid, so any earlier error is cleared.
    ''' </summary>
    Private Sub btnLookActivity_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookActivity.R_Return_LookUp
        txtActivityCode.Text = poReturnObject.cApprovalCode
        txtActivityDesc.Text = poReturnObject.cApprovalDesc
        ErrorProvider.SetError(txtActivityDesc, "")
    End Sub

    ''' <summary>
    ''' Unlike the activity lookup, the user lookup uses HOTEL_PUB_DTO with flag "HSL51100" and is
    ''' not filtered by module.
    ''' </summary>
    Private Sub btnLookUser_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookUser.R_Before_Open_Form
        poTargetForm = New LookUpForm
        Dim loParam As RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO = New RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO()
        loParam._cLookUpSenderFlag = "HSL51100"
        loParam._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
        loParam._cForeignLanguage = R_FrontEnd.R_GlobalVar.GsLanguageCulture

        poParameter = loParam
    End Sub

    Private Sub btnLookUser_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookUser.R_Return_LookUp
        txtUserCode.Text = poReturnObject.cUserId
        txtUserDesc.Text = poReturnObject.cUserName
        ErrorProvider.SetError(txtUserDesc, "")
    End Sub

    ''' <summary>
    ''' Resolves a typed activity code to its description. A Nothing result sets the PS001 message
    ''' on the description box and empties it; a blank code clears the error but leaves the
    ''' description text as it was.
    ''' </summary>
    Private Sub txtActivityCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivityCode.LostFocus
        Dim loClient As RHAPSODY_PUB_StreamingServiceRef.RHAPSODY_PUB_StreamingServiceClient
        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_PUB_StreamingServiceRef.IRHAPSODY_PUB_StreamingService, RHAPSODY_PUB_StreamingServiceRef.RHAPSODY_PUB_StreamingServiceClient)(e_ServiceClientType.StreamingService, cRHAPSODY_PUB_DTOStreamingServiceName)
        Dim loClientNormal As RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient
        loClientNormal = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_PUB_ServiceRef.IRHAPSODY_PUB_Service, RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient)(e_ServiceClientType.NormalService, cRHAPSODY_PUB_DTOServiceName)
        Dim loRtn As RHAPSODY_PUB_ServiceRef.GSL01100DescDTO
        Dim loParam As RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO()

        If Not String.IsNullOrWhiteSpace(txtActivityCode.Text) Then
            With loParam
                ._cCompanyId = compId
                ._cLookUpSenderFlag = "GSL01100"
                ._cModuleId = ddlModule.SelectedValue
                ' Only the activity code is trimmed before lookup; the user code below is sent as
                ' typed.
                ._cApprovalCode = txtActivityCode.Text.Trim
                ._cForeignLanguage = langId
            End With

            ' The description comes from GENERAL_PubServiceGateway; the two clients created above
            ' are only closed at the end of the handler.
            Dim loService As New GENERAL_PubServiceGateway()
            loRtn = loService.LookUpActivityApprovalDesc(loParam)

            If loRtn IsNot Nothing Then

                ErrorProvider.SetError(txtActivityDesc, "")
                txtActivityDesc.Text = loRtn.cApprovalDesc
            Else
                ErrorProvider.SetError(txtActivityDesc, R_Utility.R_GetMessage(GetType(GSI01100FrontResources.Resources_Dummy_Class), "PS001", Nothing, "").ToString)
                txtActivityDesc.Text = ""
            End If
        ElseIf String.IsNullOrWhiteSpace(txtActivityCode.Text) Then
            ErrorProvider.SetError(txtActivityDesc, "")
        End If
        loClient.Close()
        loClientNormal.Close()
    End Sub

    ''' <summary>
    ''' Same validation pattern as the activity code, using the hotel gateway to turn a user id into
    ''' a user name.
    ''' </summary>
    Private Sub txtUserCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        Dim loClient As RHAPSODY_PUB_StreamingServiceRef.RHAPSODY_PUB_StreamingServiceClient
        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_PUB_StreamingServiceRef.IRHAPSODY_PUB_StreamingService, RHAPSODY_PUB_StreamingServiceRef.RHAPSODY_PUB_StreamingServiceClient)(e_ServiceClientType.StreamingService, cRHAPSODY_PUB_DTOStreamingServiceName)
        Dim loClientNormal As RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient
        loClientNormal = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_PUB_ServiceRef.IRHAPSODY_PUB_Service, RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient)(e_ServiceClientType.NormalService, cRHAPSODY_PUB_DTOServiceName)
        Dim loParam As New RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Dim lcRtn As String = ""

        If Not String.IsNullOrWhiteSpace(txtUserCode.Text) Then
            With loParam
                ._cCompanyId = compId
                ._cLookUpSenderFlag = "HSL51100"
                ._cUserId = txtUserCode.Text
                ._cForeignLanguage = langId
            End With
            lcRtn = (New RHAPSODY_LookUp.HOTEL_PubServiceGateway()).LookUpUserDesc(loParam)
            ' This reads as "lcRtn IsNot Nothing", so an empty string counts as found and simply
            ' blanks the description without an error.
            If lcRtn Is Nothing = False Then
                ErrorProvider.SetError(txtUserDesc, "")
                txtUserDesc.Text = lcRtn
            Else
                ErrorProvider.SetError(txtUserDesc, R_Utility.R_GetMessage(GetType(GSI01100FrontResources.Resources_Dummy_Class), "PS001", Nothing, "").ToString)
                txtUserDesc.Text = ""
            End If
        ElseIf String.IsNullOrWhiteSpace(txtUserCode.Text) Then
            ErrorProvider.SetError(txtUserDesc, "")
        End If
        loClient.Close()
        loClientNormal.Close()
    End Sub
#End Region
#Region "handle Grid"
    ''' <summary>
    ''' Runs when R_RefreshGrid is called; poEntity is the GSI01100DTO built in btnRefresh_Click,
    ''' and DirectCast fails for any other type. If an error occurs, poListEntityResult is left
    ''' unassigned and the collected errors are thrown after the client is closed.
    ''' </summary>
    Private Sub gvLogModule_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvLogModule.R_ServiceGetListRecord
        Dim loClient As GSI01100StreamingServiceRef.GSI01100StreamingServiceClient
        Dim loEx As New R_Exception
        Dim loParam As GSI01100ServiceRef.GSI01100DTO
        Dim loRtnTemp As List(Of GSI01100Common.GSI01100StreamingDTO)
        Dim loResultMessage As ServiceModel.Channels.Message
        Dim loResultData As System.Collections.Generic.IEnumerable(Of Byte())
        Dim loReturn As List(Of GSI01100Common.GSI01100StreamingDTO)


        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSI01100StreamingServiceRef.IGSI01100StreamingService, GSI01100StreamingServiceRef.GSI01100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceNameStreaming)
        loParam = DirectCast(poEntity, GSI01100ServiceRef.GSI01100DTO)
        loReturn = New List(Of GSI01100Common.GSI01100StreamingDTO)

        Try
            ' All eight filters are passed as streaming context; they must be in place before
            ' getLogByModule, which takes no arguments.
            R_Utility.R_SetStreamingContext("cCompanyId", loParam._cCompanyId)
            R_Utility.R_SetStreamingContext("cLangId", loParam._cLangId)
            R_Utility.R_SetStreamingContext("cReferenceNo", loParam._cReferenceNo)
            R_Utility.R_SetStreamingContext("cModule", loParam._cModule)
            R_Utility.R_SetStreamingContext("cApprovalCode", loParam._cApprovalCode)
            R_Utility.R_SetStreamingContext("cUserId", loParam._cUserId)
            R_Utility.R_SetStreamingContext("cFromDate", loParam._cFromDate)
            R_Utility.R_SetStreamingContext("cToDate", loParam._cToDate)

            loResultMessage = loClient.getLogByModule()

            loResultData = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
            loRtnTemp = R_Utility.R_CombineData(Of GSI01100Common.GSI01100StreamingDTO)(loResultData)

            ' Seven fields are copied per row, and as in getComboList, reading stops at the first
            ' Nothing entry.
            For Each loRtnListTemp As GSI01100Common.GSI01100StreamingDTO In loRtnTemp
                If loRtnListTemp IsNot Nothing Then
                    loReturn.Add(New GSI01100Common.GSI01100StreamingDTO With {.dApproval_Date = loRtnListTemp.dApproval_Date, _
                                                                                .cApproval_User_Id = loRtnListTemp.cApproval_User_Id, _
                                                                                .cReference_No = loRtnListTemp.cReference_No, _
                                                                                .cApproval_Code = loRtnListTemp.cApproval_Code, _
                                                                                .cApproval_Desc = loRtnListTemp.cApproval_Desc, _
                                                                                .cReason_Code = loRtnListTemp.cReason_Code, _
                                                                                .cReason_Desc = loRtnListTemp.cReason_Desc})
                Else
                    Exit For
                End If
            Next

            poListEntityResult = loReturn
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        ' Errors are rethrown only after Finally has run, so the grid receives them with the
        ' channel already closed.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub
#End Region
#Region "Refresh"

    ''' <summary>
    ''' Gathers the current filter values into the VAR_ fields and a DTO, then asks the grid to
    ''' reload, which raises R_ServiceGetListRecord with this DTO.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim loParam As New GSI01100ServiceRef.GSI01100DTO
        With loParam
            ' A picker with empty Text sends an empty date string instead of a formatted value.
            If dtpFromModule.Text <> "" Then
                VAR_CFROM_DATE = setStringFromDateTime(dtpFromModule.Value)
            Else
                VAR_CFROM_DATE = ""
            End If
            If dtpToModule.Text <> "" Then
                VAR_CTO_DATE = setStringFromDateTime(dtpToModule.Value)
            Else
                VAR_CTO_DATE = ""
            End If
            ' Module, approval code and user id are copied from the controls untrimmed, whether or
            ' not LostFocus validation found them.
            VAR_CMODULE = ddlModule.SelectedValue
            VAR_CAPPROVAL_CODE = txtActivityCode.Text
            VAR_USER_ID = txtUserCode.Text


            ._cCompanyId = VAR_COMPANY_ID
            ._cLangId = langId
            ' The reference number always comes from init, so it stays Nothing when the form was
            ' opened without a master parameter.
            ._cReferenceNo = VAR_REFERENCE_NO
            ._cModule = VAR_CMODULE
            ._cApprovalCode = VAR_CAPPROVAL_CODE
            ._cUserId = VAR_USER_ID
            ._cFromDate = VAR_CFROM_DATE
            ._cToDate = VAR_CTO_DATE

        End With

        gvLogModule.R_RefreshGrid(loParam)

    End Sub

#End Region

End Class
