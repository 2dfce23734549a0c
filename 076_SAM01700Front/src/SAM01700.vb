' Loads the change history shown in the gvHistory grid. When the form is opened from its master,
' it refreshes the grid with the global company id. The grid's list-record handler then calls the
' streaming service's GetHistory operation and reads the reply into DTOs. It collects records
' until the first null one, closes the client, and only then raises any errors it gathered.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Public Class SAM01700

    ''' <summary>
    ''' Relative address of the streaming service endpoint, passed with the Streaming client type
    ''' when the client is created.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAM01700Service/SAM01700StreamingService/SAM01700StreamingService.svc"

    Private Sub SAM01700_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loRes As New SAM01700FrontResources.Resources_Dummy_Class
        gvHistory.R_RefreshGrid(R_FrontEnd.R_GlobalVar.CompId)
    End Sub

    Private Sub gvHistory_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvHistory.R_ServiceGetListRecord
        Dim loClient As SAM01700StreamingServiceRef.SAM01700StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01700StreamingServiceRef.ISAM01700StreamingService, SAM01700StreamingServiceRef.SAM01700StreamingServiceClient)(e_ServiceClientType.Streaming, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim llRtn As New List(Of SAM01700StreamingServiceRef.SAM01700DTO)
        Dim loMessage As Message
        Dim loRtn As IEnumerable(Of SAM01700StreamingServiceRef.SAM01700DTO)

        Try
            ' The entity is put into the streaming context under the key "CompId" before
            ' GetHistory is called, because the operation itself takes no arguments.
            R_Utility.R_SetStreamingContext("CompId", poEntity)
            loMessage = loClient.GetHistory()
            loRtn = R_StreamUtility(Of SAM01700StreamingServiceRef.SAM01700DTO).ReadFromMessage(loMessage)

            ' Collection stops at the first null item, so any records after a null are dropped
            ' rather than skipped.
            For Each Item As SAM01700StreamingServiceRef.SAM01700DTO In loRtn
                If Item IsNot Nothing Then
                    llRtn.Add(Item)
                Else
                    Exit For
                End If
            Next

            ' The result is only assigned on success; if any exception is caught,
            ' poListEntityResult keeps whatever value it came in with.
            poListEntityResult = llRtn
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' Service-side faults carry their own error list, which is merged so each server error
            ' is reported individually.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed here even after a failure, unless it is already closed.
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        ' Errors are thrown only after the client has been cleaned up in Finally, so a failing
        ' call does not leave the channel open.
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
