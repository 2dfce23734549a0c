' Shows a company's SMTP types in a grid and edits the selected one through the conDetail
' conductor. The list comes from a streaming service, while get, save, delete and the SMTP id
' check go through a normal service. VisibleButton switches which SMTP button is shown. Add and
' edit show the lookup, while start-up, save and cancel show the detail popup. The SMTP id is
' checked against the service twice: when the text box loses focus, and again during validation
' before a save.
Imports System.ServiceModel
Imports R_FrontEnd
Imports SAM02400Common
Imports R_Common
Imports GSM00100Front.GSM00100ServiceRef

Public Class SAM02400

    Private C_ServiceName As String = "SAM02400Service/SAM02400Service.svc"
    Private C_ServiceNameStream As String = "SAM02400Service/SAM02400StreamingService/SAM02400StreamingService.svc"

    Private Sub SAM02400_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master

        Dim loException As New R_Exception
        Dim loRes As New SAM02400FrontResources.Resources_Dummy_Class


        Try
            btnPopupSMTP.R_Title = GetResMsg("_SMTPDetail")
            btnLookupSMTP.R_Title = GetResMsg("_SMTPLookup")

            ' Starts in view state: the detail popup is visible and the lookup is hidden.
            VisibleButton(False)

            ' The empty DTO carries no filter, because the list handler ignores poEntity.
            gvType.R_RefreshGrid(New SAM02400ServiceRef.SAM02400DTO)
        Catch ex As Exception
            loException.Add(ex)
        End Try


        ' Errors are collected inside the Try and rethrown here as one R_Exception; every service
        ' handler below follows the same pattern.
        loException.ThrowExceptionIfErrors()
    End Sub

#Region "Grid"
    Private Sub gvType_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvType.R_ServiceGetListRecord
        Dim loProxy As SAM02400StreamingServiceRef.SAM02400StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02400StreamingServiceRef.ISAM02400StreamingService, SAM02400StreamingServiceRef.SAM02400StreamingServiceClient)(e_ServiceClientType.Streaming, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loReturn As System.ServiceModel.Channels.Message
        Dim loResultStream As IEnumerable(Of Byte())
        Dim loGridResult As New System.Collections.Generic.List(Of SAM02400ServiceRef.SAM02400DTO)
        Dim loResult As List(Of SAM02400DTOnon)
        Try
            ' GetTypeList takes no arguments, so the company id travels in the streaming context
            ' instead.
            R_Utility.R_SetStreamingContext("CCOMPANY_ID", R_FrontEnd.R_GlobalVar.CompId.Trim)
            loReturn = loProxy.GetTypeList()
            ' The reply message is read as a sequence of byte chunks, and R_CombineData rebuilds
            ' the SAM02400DTOnon list from them.
            loResultStream = R_StreamUtility(Of Byte()).ReadFromMessage(loReturn)

            loResult = R_Utility.R_CombineData(Of SAM02400DTOnon)(loResultStream)

            For Each loRtn In loResult
                ' A Nothing element ends the copy, so any rows after it are dropped from the grid.
                If loRtn Is Nothing Then
                    Exit For
                End If
                ' Only the type id, SMTP id and description are copied. Grid rows therefore carry
                ' no company id until the get-record handler sets one.
                loGridResult.Add(New SAM02400ServiceRef.SAM02400DTO With
                {._CSMTP_TYPE_ID = loRtn.CSMTP_TYPE_ID,
                ._CSMTP_ID = loRtn.CSMTP_ID,
                ._CSMTP_TYPE_DESCRIPTION = loRtn.CSMTP_TYPE_DESCRIPTION})
            Next

            poListEntityResult = loGridResult
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Conductor"
    Private Sub conDetail_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles conDetail.R_ServiceGetRecord
        Dim loProxy As SAM02400ServiceRef.SAM02400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02400ServiceRef.ISAM02400Service, SAM02400ServiceRef.SAM02400ServiceClient)(e_ServiceClientType.Normal, C_ServiceName)
        Dim loException As New R_Exception

        Try
            ' Stamps the company id onto the row object before asking the service for the full
            ' record, because grid rows lack it.
            CType(poEntity, SAM02400ServiceRef.SAM02400DTO)._CCOMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
            poEntityResult = loProxy.Svc_R_GetRecord(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDetail.R_Saving
        With CType(poEntity, SAM02400ServiceRef.SAM02400DTO)
            ._CUSER_ID = R_FrontEnd.R_GlobalVar.UserId
            ._CCOMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
            ' Uses the client clock, formatted as year-month-day with a 24-hour time, as a string
            ' rather than a Date.
            ._CDATENOW = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
            ' Takes the SMTP id from the text box, which the lost-focus handler may already have
            ' replaced with the value returned by the service.
            ._CSMTP_ID = txtSMTPId.Text
        End With
    End Sub

    Private Sub conDetail_R_ServiceDelete(ByVal poEntity As Object) Handles conDetail.R_ServiceDelete
        Dim loProxy As SAM02400ServiceRef.SAM02400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02400ServiceRef.ISAM02400Service, SAM02400ServiceRef.SAM02400ServiceClient)(e_ServiceClientType.Normal, C_ServiceName)
        Dim loException As New R_Exception
        Try
            ' The entity is sent as it stands; unlike save, no user, company or timestamp is
            ' stamped here.
            loProxy.Svc_R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_ServiceSave(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conDetail.R_ServiceSave
        Dim loProxy As SAM02400ServiceRef.SAM02400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02400ServiceRef.ISAM02400Service, SAM02400ServiceRef.SAM02400ServiceClient)(e_ServiceClientType.Normal, C_ServiceName)
        Dim loException As New R_Exception

        Try
            ' The conductor mode is passed through so the service can tell an add from an edit,
            ' and the returned entity becomes the saved record.
            poEntityResult = loProxy.Svc_R_Save(poEntity, peMode)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_Validation(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_Validation
        Dim loProxy As SAM02400ServiceRef.SAM02400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02400ServiceRef.ISAM02400Service, SAM02400ServiceRef.SAM02400ServiceClient)(e_ServiceClientType.Normal, C_ServiceName)
        Dim loException As New R_Exception

        Try
            'Type ID
            If String.IsNullOrWhiteSpace(txtTypeId.Text) Then
                ' Setting an error message marks the control, and setting an empty string clears
                ' an earlier mark.
                errProvider.SetError(txtTypeId, GetResMsg("_err001"))
            Else
                errProvider.SetError(txtTypeId, "")
            End If

            'SMTP Id
            If String.IsNullOrWhiteSpace(txtSMTPId.Text) Then
                errProvider.SetError(txtSMTPId, GetResMsg("_err002"))
            Else
                ' A non-blank result means the id is known to the service; a blank result raises
                ' _err004. Validation does not write the result back into the box.
                Dim lcResult = loProxy.CheckSMTPId(txtSMTPId.Text.Trim)
                If Not String.IsNullOrWhiteSpace(lcResult) Then
                    errProvider.SetError(txtSMTPId, "")
                Else
                    errProvider.SetError(txtSMTPId, GetResMsg("_err004"))
                End If
            End If

            'Desc
            If Not String.IsNullOrWhiteSpace(txtTypeDesc.Text) AndAlso txtTypeDesc.TextLength > 100 Then
                errProvider.SetError(txtTypeDesc, GetResMsg("_err003"))
            Else
                errProvider.SetError(txtTypeDesc, "")
            End If

        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

#Region "Buttons"
    Private Sub conDetail_R_BeforeAdd(ByRef plCancel As Boolean) Handles conDetail.R_BeforeAdd
        VisibleButton(True)
    End Sub
    Private Sub conDetail_R_BeforeCancel(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_BeforeCancel
        VisibleButton(False)

        '--- Clear Error Provider
        For Each loCtl As Control In R_RadGroupBox1.Controls
            If TypeOf loCtl Is R_RadTextBox Then
                Me.errProvider.SetError(loCtl, "")
            End If
        Next loCtl
    End Sub
    Private Sub conDetail_R_BeforeEdit(ByVal poEntity As Object, ByRef plCancel As Boolean) Handles conDetail.R_BeforeEdit
        VisibleButton(True)
    End Sub
    Private Sub R_PopUp1_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupSMTP.R_Before_Open_Form
        poTargetForm = New GSM00100Front.GSM00100
        ' When the conductor mode is 0, the current record's SMTP id is passed so the popup opens
        ' on that record; in any other mode it opens with no parameter.
        If conDetail.R_Mode = 0 Then
            poParameter = CType(bsDetail.Current, SAM02400ServiceRef.SAM02400DTO)._CSMTP_ID
        Else
            poParameter = Nothing
        End If
    End Sub

    Private Sub R_PopUp1_R_Access_PopUp_Form(ByRef pcPopUpAccess As String) Handles btnPopupSMTP.R_Access_PopUp_Form
        ' The popup access string is fixed to the same value whatever the conductor mode.
        pcPopUpAccess = "V"
    End Sub

    Private Sub btnLookupSMTP_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupSMTP.R_Before_Open_Form
        poTargetForm = New GSM00100Front.GSM00100
    End Sub

    Private Sub btnLookupSMTP_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookupSMTP.R_Return_LookUp
        ' The lookup returns a GSM00100DTO, and only its SMTP id is copied into the form.
        txtSMTPId.Text = CType(poReturnObject, GSM00100DTO)._CSMTP_ID
    End Sub
#End Region '--- Buttons

#Region "User Method / Function"
    Private Function GetResMsg(ByVal pcErrNo As String) As String
        ' Looks up the resource text for the given key from the resource class's assembly and
        ' returns it as a string.
        Return R_Utility.R_GetMessage(GetType(SAM02400FrontResources.Resources_Dummy_Class), pcErrNo, Nothing, "").ToString
    End Function

    Private Sub VisibleButton(plVisible As Boolean)
        ' Exactly one of the two SMTP buttons is visible at any time.
        btnLookupSMTP.Visible = plVisible
        btnPopupSMTP.Visible = Not plVisible
    End Sub

    Private Sub txtSMTPId_LostFocus(sender As Object, e As EventArgs) Handles txtSMTPId.LostFocus
        Dim loProxy As SAM02400ServiceRef.SAM02400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02400ServiceRef.ISAM02400Service, SAM02400ServiceRef.SAM02400ServiceClient)(e_ServiceClientType.Normal, C_ServiceName)
        Dim loException As New R_Exception
        Dim lcResult As String = ""

        Try
            ' A blank box is left alone here; the required-field error is raised only by
            ' validation.
            If String.IsNullOrWhiteSpace(txtSMTPId.Text) Then Exit Sub
            lcResult = loProxy.CheckSMTPId(txtSMTPId.Text.Trim)
            If Not String.IsNullOrWhiteSpace(lcResult) Then
                errProvider.SetError(txtSMTPId, "")
                ' Replaces the typed text with the service's returned value, so the saved id
                ' matches the form the service gave back.
                txtSMTPId.Text = lcResult
            Else
                errProvider.SetError(txtSMTPId, GetResMsg("_err004"))
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Lost focus is a UI event with no caller to catch an exception, so errors are displayed
        ' here rather than thrown.
        R_DisplayException(loException)
    End Sub
#End Region

    Private Sub conDetail_R_AfterSave(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDetail.R_AfterSave
        ' After a save the form returns to view state, showing the detail popup again.
        VisibleButton(False)
    End Sub

#End Region

End Class
