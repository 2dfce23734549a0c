' Backs a grid of rate type records for the current company. Refreshing the grid at master init
' loads the list through a streaming service client, while fetching, saving and deleting single
' rows go through a separate master service client. The saving hook stamps company and audit
' fields on the row entity, and the validation hook checks that code and description are filled.
' Every handler gathers exceptions into an R_Exception and throws them after the Try block, so
' failures surface to the grid framework rather than being swallowed.
Imports R_Common
Imports R_FrontEnd
Imports SAM00100Front.SAM00110ServiceRef
Imports SAM00100Front.SAM0100StreamingServiceRef
Imports SAM00100Common
Imports SAM00100FrontResources

Public Class SAM00120
    ''' <summary>
    ''' C_ServiceName serves single-record get, save and delete calls. C_ServiceNameStream serves
    ''' only the list load.
    ''' </summary>
    Private C_ServiceName As String = "SAM00100Service/SAM00110Service.svc",
            C_ServiceNameStream As String = "SAM00100Service/SAM00100StreamingService/SAM00100StreamingService.svc"
    ''' <summary>
    ''' Cached once at init and reused on every save as both the creator and the updater.
    ''' </summary>
    Private _CUSERID As String

    Private Sub SAM00100Front_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcError As New R_Exception
        Dim loZoneCodeRes As New Resources_Dummy_Class()

        Try
            ' The user id must be cached before the refresh, because later saves read it from
            ' here. The master parameter is ignored, and an empty object is passed as the refresh
            ' criteria.
            _CUSERID = R_FrontEnd.R_GlobalVar.UserId
            gvCurr.R_RefreshGrid(New Object())
        Catch ex As Exception
            lcError.Add(ex)
        End Try

        lcError.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_AfterAdd(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvCurr.R_AfterAdd
    End Sub

    Private Sub gvCurr_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode) Handles gvCurr.R_Saving
        ' Regardless of peGridMode, both the create and update stamps receive the same user and
        ' the current local time.
        With CType(poEntity, SAM00110DTO)
            ._cCompanyId = R_GlobalVar.CompId
            ._cUpdateBy = _CUSERID
            ._dUpdateDate = Date.Now
            ._cCreateBy = _CUSERID
            ._dCreateDate = Date.Now
        End With
    End Sub

    Private Sub gvCurr_R_ServiceDelete(poEntity As Object) Handles gvCurr.R_ServiceDelete
        Dim loClient As SAM00110ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00110ServiceRef.ISAM00110Service, SAM00110ServiceClient)(R_FrontEnd.e_ServiceClientType.Master, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            ' The company comes from the session, not from the grid row, and is written onto the
            ' entity before the delete call.
            With CType(poEntity, SAM00100Front.SAM00110ServiceRef.SAM00110DTO)
                ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            End With

            loClient.Svc_R_Delete(CType(poEntity, SAM00100Front.SAM00110ServiceRef.SAM00110DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvCurr.R_ServiceGetListRecord
        Dim loClient As SAM00100StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM0100StreamingServiceRef.ISAM00100StreamingService, SAM00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.Streaming, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim loCurrResult As New List(Of SAM00110DTO)
        Dim lcGuidKey As IEnumerable(Of Byte())
        Dim lcReturnData As New List(Of SAM00100StreamingDTO)
        Dim loDictionary As Dictionary(Of String, Object)
        Dim loResultData As SAM00100StreamingDTO
        Dim loMessage As System.ServiceModel.Channels.Message

        Try

            loDictionary = New Dictionary(Of String, Object)
            With loDictionary
                .Item("cCompanyId") = R_FrontEnd.R_GlobalVar.CompId
            End With
            ' The company filter travels in the streaming context rather than as an argument, so
            ' it must be set before getListRateType is called.
            R_Utility.R_SetStreamingContext(loDictionary)
            loMessage = loClient.getListRateType()

            ' The reply is read as a sequence of byte arrays, which R_CombineData then turns back
            ' into typed streaming DTOs.
            lcGuidKey = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)


            lcReturnData = R_Utility.R_CombineData(Of SAM00100StreamingDTO)(lcGuidKey)

            For Each loResultData In lcReturnData
                ' Rows are copied until the first Nothing entry. For example, with results A,
                ' Nothing, B, only A reaches the grid.
                If loResultData Is Nothing = False Then
                    loCurrResult.Add(New SAM00110DTO With {
                                     ._cRateTypeCode = loResultData.cRateTypeCode,
                                    ._cRateTypeDesc = loResultData.cRateTypeDesc,
                                    ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                                   })
                Else
                    Exit For
                End If
            Next

            ' The result is assigned only when every step succeeds. On failure the out parameter
            ' keeps its incoming value and the collected error is thrown.
            poListEntityResult = loCurrResult

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvCurr.R_ServiceGetRecord
        Dim loClient As SAM00110ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00110ServiceRef.ISAM00110Service, SAM00110ServiceClient)(R_FrontEnd.e_ServiceClientType.Master, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            With CType(poEntity, SAM00100Front.SAM00110ServiceRef.SAM00110DTO)
                ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            End With
            ' Like delete, the company id is forced from the session before the key is sent to the
            ' service.
            poEntityResult = loClient.Svc_R_GetRecord(CType(poEntity, SAM00100Front.SAM00110ServiceRef.SAM00110DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object) Handles gvCurr.R_ServiceSave
        Dim loClient As SAM00110ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00110ServiceRef.ISAM00110Service, SAM00110ServiceClient)(R_FrontEnd.e_ServiceClientType.Master, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            ' peGridMode is forwarded so the service receives the add-or-edit mode along with the
            ' entity.
            poEntityResult = loClient.Svc_R_Save(CType(poEntity, SAM00110ServiceRef.SAM00110DTO), peGridMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvCurr.R_Validation
        Dim loEx As New R_Exception

        Try
            ' A blank or missing cell value converts to Nothing or whitespace, so it fails here.
            ' Both checks run, so one save attempt can report PS001 and PS002 together.
            If String.IsNullOrWhiteSpace(CType(poGridCellCollection("_cRateTypeCode").Value, String)) Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
            End If
            If String.IsNullOrWhiteSpace(CType(poGridCellCollection("_cRateTypeDesc").Value, String)) Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If
    End Sub

    Private Sub SAM00100_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        ' No lock is taken. Every lock or unlock request reports success.
        plSuccessLockUnlock = True
    End Sub

    Private Function getResMsg(pcErrNo As String) As String
        ' Looks up the localized message text for the given number in the front-end resources.
        Return R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), pcErrNo).ToString()
    End Function

End Class
