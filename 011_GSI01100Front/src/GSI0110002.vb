' A popup form that lists the approval log entries for one reference number. When the master form
' opens it, the init handler takes the company and reference from the passed DTO, adds the current
' UI language, and refreshes the grid. The refresh raises the grid's list-record handler, which
' sends the three keys as streaming context, calls the streaming service, and turns the returned
' byte chunks into a list of log rows for the grid. Closing the form reports OK to the owner form.
Imports R_Common
Imports R_FrontEnd
Imports GSI01100Common
Imports GSI01100FrontResources
Imports GSI01100Front.GSI01100ServiceRef
Imports GSI01100Front.GSI01100StreamingServiceRef

Public Class GSI0110002
    Inherits R_FrontEnd.R_FormBase
    Dim Resources As Resources_Dummy_Class = New Resources_Dummy_Class()
#Region "Const Value"
    Const cServiceName As String = "GSI01100Service/GSI01100Service/GSI01100Service.svc"
    Const cServiceNameStreaming As String = "GSI01100Service/GSI01100StreamingService/GSI01100StreamingService.svc"
    Const cRHAPSODY_PUB_DTOServiceName As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_Service.svc"
    Const cRHAPSODY_PUB_DTOStreamingServiceName As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_StreamingService.svc"

#End Region
#Region "DECLARATION"
    ''' <summary>
    ''' These values are read from R_GlobalVar when the form is built. Only langId is used, and it
    ''' is the two-letter ISO code of the UI culture, such as "en".
    ''' </summary>
    Private Property compId As Object = R_GlobalVar.CompId
    Private Property userId As Object = R_GlobalVar.UserId
    Private Property langId As Object = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    ''' <summary>
    ''' These hold the keys from the last non-Nothing parameter. If the form is opened with Nothing,
    ''' they keep their earlier values, which are Nothing on the first open.
    ''' </summary>
    Dim VAR_COMPANY_ID, VAR_REFERENCE_NO As String
#End Region
    Private Sub GSI0110002_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loParam As GSI01100ServiceRef.GSI01100DTO

        If poParameter IsNot Nothing Then
            loParam = CType(poParameter, GSI01100ServiceRef.GSI01100DTO)
            VAR_COMPANY_ID = loParam._cCompanyId
            VAR_REFERENCE_NO = loParam._cReferenceNo
        End If

        ' A new DTO is built so that only company, language and reference are set. R_RefreshGrid
        ' hands it to gvLogReference_R_ServiceGetListRecord as poEntity.
        Dim loResult As New GSI01100ServiceRef.GSI01100DTO

        loResult._cCompanyId = VAR_COMPANY_ID
        loResult._cLangId = langId
        loResult._cReferenceNo = VAR_REFERENCE_NO

        gvLogReference.R_RefreshGrid(loResult)
    End Sub

    Private Sub GSI0110002_R_FormClosing(ByRef e) Handles Me.R_FormClosing
        ' The owner is given an OK popup result however the form is closed. The owner must be an
        ' R_FormBase for this cast to succeed.
        CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(Windows.Forms.DialogResult.OK)
    End Sub
    Private Sub gvLogReference_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvLogReference.R_ServiceGetListRecord
        Dim loProxy As GSI01100StreamingServiceClient
        Dim loError As R_Exception
        Dim lcReturn As IEnumerable(Of Byte())

        ' The proxy targets the streaming endpoint, and the Finally block below closes it.
        loProxy = R_ServiceClientWrapper.R_GetServiceClient(Of IGSI01100StreamingService, GSI01100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceNameStreaming)
        loError = New R_Exception

        'Call Service.

        Dim loParam As GSI01100ServiceRef.GSI01100DTO
        Dim loResult As List(Of GSI01100Common.GSI01100StreamingDTO)
        Dim loDataReturn As List(Of GSI01100StreamingDTO)
        Dim lcResult As System.ServiceModel.Channels.Message

        loParam = CType(poEntity, GSI01100ServiceRef.GSI01100DTO)
        loDataReturn = New List(Of GSI01100Common.GSI01100StreamingDTO)

        Try
            ' getLogByReference takes no arguments, so the keys reach the call only through these
            ' streaming context entries, which are set just before it.
            R_Utility.R_SetStreamingContext("cCompanyId", loParam._cCompanyId)
            R_Utility.R_SetStreamingContext("cLangId", loParam._cLangId)
            R_Utility.R_SetStreamingContext("cReferenceNo", loParam._cReferenceNo)

            lcResult = loProxy.getLogByReference()
            ' The message is read back as a sequence of byte arrays, and R_CombineData rebuilds
            ' them into typed streaming DTOs.
            lcReturn = R_StreamUtility(Of Byte()).ReadFromMessage(lcResult)
            loResult = R_Utility.R_CombineData(Of GSI01100Common.GSI01100StreamingDTO)(lcReturn)

            ' Each record is copied field by field. The first Nothing ends the loop, so rows after
            ' it are dropped: [A, Nothing, B] yields [A].
            For Each loResultingValue In loResult
                If loResultingValue IsNot Nothing Then
                    loDataReturn.Add(New GSI01100StreamingDTO With
                    {
                    .dApproval_Date = loResultingValue.dApproval_Date,
                    .cApproval_User_Id = loResultingValue.cApproval_User_Id,
                    .cReference_No = loResultingValue.cReference_No,
                    .cApproval_Code = loResultingValue.cApproval_Code,
                    .cApproval_Desc = loResultingValue.cApproval_Desc,
                    .cReason_Code = loResultingValue.cReason_Code,
                    .cReason_Desc = loResultingValue.cReason_Desc
                    })
                Else
                    Exit For
                End If
            Next

            ' The grid result is assigned only when the whole call succeeds. On an error,
            ' poListEntityResult is left untouched.
            poListEntityResult = loDataReturn

        Catch ex As System.ServiceModel.FaultException(Of R_ServiceExceptions)
            ' Faults carrying R_ServiceExceptions add their whole error list. Other faults and
            ' exceptions are added one at a time.
            loError.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As System.ServiceModel.FaultException
            loError.Add(ex)
        Catch ex As Exception
            loError.Add(ex)
        Finally
            ' The proxy is closed whether or not the call failed, unless it is already closed.
            If loProxy IsNot Nothing Then
                If loProxy.State <> System.ServiceModel.CommunicationState.Closed Then
                    loProxy.Close()
                End If
                loProxy = Nothing
            End If
        End Try

        ' Errors are rethrown only after the proxy has been closed, so the grid's caller receives
        ' them.
        If loError.Haserror Then
            loError.ThrowExceptionIfErrors()
        End If
    End Sub
End Class
