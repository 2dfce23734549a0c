' This form lists the current company's outbox emails and shows one email's detail. From the
' detail the user can delete the email, reprocess it, or open its SMTP setup and body in popup
' forms. On init the grid is refreshed with the company id. The grid's list handler pulls rows
' through the streaming service and turns each one into the service DTO the form binds to. The
' detail conductor gets and deletes single records through the standard service, and the popup and
' reprocess handlers read the current record from bsDetail.
Imports R_Common
Imports R_FrontEnd
Imports SAM02500Front.SAM02500ServiceRef
Imports GSM00100Front
Imports System.ServiceModel

Public Class SAM02500
    ''' <summary>
    ''' The get, delete and reprocess calls use this standard service path; only the grid list uses
    ''' the streaming path below.
    ''' </summary>
    Dim C_ServiceName As String = "SAM02500Service/SAM02500Service.svc"
    Dim C_ServiceNameStream As String = "SAM02500Service/SAM02500StreamingService/SAM02500StreamingService.svc"
    ''' <summary>
    ''' The popup title is set before the grid is first loaded. Any error is collected and rethrown
    ''' after the Try, so the framework receives it rather than having it swallowed here.
    ''' </summary>
    Private Sub SAM02500_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As R_Exception = New R_Exception()
        Dim Resources = New SAM02500FrontResources.Resources_Dummy_Class()

        Try
            btnViewSMTP.R_Title = GetResMsg("_SMTPDetail")
            gvOutbox.R_RefreshGrid(R_GlobalVar.CompId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

#Region "gvOutbox"
    ''' <summary>
    ''' This list handler runs on each R_RefreshGrid call. It fills poListEntityResult only when the
    ''' whole read succeeds.
    ''' </summary>
    Private Sub gvOutbox_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvOutbox.R_ServiceGetListRecord
        Dim loServiceStreaming As SAM02500StreamingServiceRef.SAM02500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02500StreamingServiceRef.ISAM02500StreamingService, SAM02500StreamingServiceRef.SAM02500StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStream)
        Dim loEx As R_Exception = New R_Exception()
        Dim loResult As New List(Of SAM02500ServiceRef.SAM02500DTO)
        Dim loResultFinal As SAM02500Common.SAM02500DTOnon

        Try
            ' GetOutboxList takes no arguments, so the company filter reaches the service through
            ' the streaming context under the key CCOMPANY_ID.
            R_Utility.R_SetStreamingContext("CCOMPANY_ID", R_FrontEnd.R_GlobalVar.CompId)
            Dim loMessage As System.ServiceModel.Channels.Message = loServiceStreaming.GetOutboxList()
            ' The reply is read as a sequence of byte chunks, and R_CombineData rebuilds the typed
            ' row list from those chunks.
            Dim loStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)
            Dim loResultlist As List(Of SAM02500Common.SAM02500DTOnon) = R_Utility.R_CombineData(Of SAM02500Common.SAM02500DTOnon)(loStream)

            ' Each row's fields are copied into SAM02500DTO because the grid and conductor work
            ' with that type. A Nothing row ends the copy, so for rows [a, Nothing, b] only a is
            ' returned. The list rows carry only these eight fields.
            For Each loResultFinal In loResultlist
                If loResultFinal IsNot Nothing Then
                    loResult.Add(New SAM02500ServiceRef.SAM02500DTO With {
                                 ._CEMAIL_ID = loResultFinal.CEMAIL_ID,
                                 ._CEMAIL_SUBJECT = loResultFinal.CEMAIL_SUBJECT,
                                 ._CEMAIL_FROM = loResultFinal.CEMAIL_FROM,
                                 ._CEMAIL_TO = loResultFinal.CEMAIL_TO,
                                 ._CERROR_MESSAGE = loResultFinal.CERROR_MESSAGE,
                                 ._CPROCESS_DATE = loResultFinal.CPROCESS_DATE,
                                 ._CUSER_ID = loResultFinal.CUSER_ID,
                                 ._LFLAG_ERROR = loResultFinal.LFLAG_ERROR
                    })
                Else
                    Exit For
                End If
            Next
            poListEntityResult = loResult

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Conductor"
    ''' <summary>
    ''' The conductor calls this to fetch the full record for the selected row.
    ''' </summary>
    Private Sub conDetail_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conDetail.R_ServiceGetRecord
        Dim loServicePublic As SAM02500ServiceRef.SAM02500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02500Service, SAM02500ServiceRef.SAM02500ServiceClient)(e_ServiceClientType.Standard, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            Dim loParam As SAM02500ServiceRef.SAM02500DTO
            loParam = DirectCast(poEntity, SAM02500ServiceRef.SAM02500DTO)

            ' DirectCast does not copy the object, so this company id is written onto poEntity
            ' itself. That is the object sent to the service two lines below.
            loParam._CCOMPANY_ID = R_FrontEnd.R_GlobalVar.CompId

            ' Clearing the local reference does not undo the company id already set on poEntity.
            loParam = Nothing
            poEntityResult = loServicePublic.Svc_R_GetRecord(DirectCast(poEntity, SAM02500ServiceRef.SAM02500DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conDetail.R_Display
        Dim loTempDTO As SAM02500ServiceRef.SAM02500DTO

        If poEntity Is Nothing Then Exit Sub
        loTempDTO = DirectCast(poEntity, SAM02500ServiceRef.SAM02500DTO)

        ' The date picker is filled only in NORMAL mode, and a Nothing entity is ignored before
        ' that.
        If peMode = R_Conductor.e_Mode.NORMAL Then

            If (Not String.IsNullOrWhiteSpace(loTempDTO._CPROCESS_DATE)) Then
                ' dtpValidUntil has no data binding, so it is only set here. A blank date empties
                ' it. A value that is not exactly yyyyMMdd
                ' throws a FormatException.
                Me.dtpValidUntil.Value = Date.ParseExact(loTempDTO._CPROCESS_DATE, "yyyyMMdd", Nothing)
            Else
                Me.dtpValidUntil.SetToNullValue()
            End If


        End If
        loTempDTO = Nothing
    End Sub

    Private Sub btnViewSMTP_R_Access_PopUp_Form(ByRef pcPopUpAccess As String) Handles btnViewSMTP.R_Access_PopUp_Form
        pcPopUpAccess = "V"
    End Sub

    ''' <summary>
    ''' The SMTP id of the current detail record is passed to GSM00100 only in NORMAL mode. In any
    ''' other mode the popup gets Nothing.
    ''' </summary>
    Private Sub btnViewSMTP_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnViewSMTP.R_Before_Open_Form
        poTargetForm = New GSM00100()

        If conDetail.R_Mode = R_Conductor.e_Mode.NORMAL Then
            poParameter = DirectCast(bsDetail.Current, SAM02500ServiceRef.SAM02500DTO)._CSMTP_ID
        Else
            poParameter = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The entity is sent unchanged, so the service receives whatever fields the conductor's
    ''' current record holds.
    ''' </summary>
    Private Sub conDetail_R_ServiceDelete(poEntity As Object) Handles conDetail.R_ServiceDelete
        Dim loServicePublic As SAM02500ServiceRef.SAM02500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02500Service, SAM02500ServiceRef.SAM02500ServiceClient)(e_ServiceClientType.Standard, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            loServicePublic.Svc_R_Delete(DirectCast(poEntity, SAM02500ServiceRef.SAM02500DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Private Sub"
    ''' <summary>
    ''' Messages are looked up in the resource set identified by the SAM02500FrontResources dummy
    ''' class type.
    ''' </summary>
    Private Function GetResMsg(pcErrNo As String) As String
        Return R_Utility.R_GetMessage(GetType(SAM02500FrontResources.Resources_Dummy_Class), pcErrNo).ToString()
    End Function

    ''' <summary>
    ''' The service is sent the company id and the current record's email id, and the grid is
    ''' refreshed afterwards. Unlike the other handlers, errors are shown in a message box rather
    ''' than rethrown. When the service call fails, the refresh is skipped.
    ''' </summary>
    Private Sub btnReprocess_Click(sender As Object, e As EventArgs) Handles btnReprocess.Click
        Dim loServicePublic As SAM02500ServiceRef.SAM02500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02500Service, SAM02500ServiceRef.SAM02500ServiceClient)(e_ServiceClientType.Standard, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            loServicePublic.Reprocess(R_GlobalVar.CompId, DirectCast(bsDetail.Current, SAM02500ServiceRef.SAM02500DTO)._CEMAIL_ID)
            gvOutbox.R_RefreshGrid(R_GlobalVar.CompId)

        Catch ex As Exception
            R_RadMessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The current record's email body text is handed to ViewTemplate as its parameter.
    ''' </summary>
    Private Sub btnEmailBody_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnEmailBody.R_Before_Open_Form
        poTargetForm = New ViewTemplate()
        poParameter = DirectCast(bsDetail.Current, SAM02500ServiceRef.SAM02500DTO)._CEMAIL_BODY
    End Sub
#End Region


End Class
