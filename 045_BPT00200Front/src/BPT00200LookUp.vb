' Lists a property's tenants (ID and name) in a lookup grid. The master passes a BPT00200DTO whose
' property ID is stored in goPar, and the grid is then refreshed. The grid's list handler sends
' that ID to the streaming service as context, calls getTenantList, and rebuilds the combined byte
' chunks into BPT00200StreamDTO rows. It maps those rows to grid entities. Escape closes the form.
Imports System.ServiceModel
Imports R_Common
Imports R_FrontEnd
Imports BPT00200Common

Public Class BPT00200LookUp
    Private Const cServiceName As String = "BPT00200Service/BPT00200Service.svc"
    Private Const cServiceNameStreaming As String = "BPT00200Service/BPT00200StreamingService.svc"
    ''' <summary>
    ''' The master's parameter; the list handler reads its _CPROPERTY_ID.
    ''' </summary>
    Dim goPar As BPT00200ServiceRef.BPT00200DTO

    Private Sub BPT00200LookUp_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception

        Try
            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPT00200ServiceRef.BPT00200DTO)
            End If

            ' goPar is stored before this refresh, and the list handler reads it.
            Me.gv.R_RefreshGrid(New Object())
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub gv_KeyDown(sender As Object, e As KeyEventArgs) Handles gv.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub gv_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim loResultStream As BPT00200StreamingServiceRef.BPT00200StreamingServiceClient = Nothing
        loResultStream = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00200StreamingServiceRef.IBPT00200StreamingService, _
                                                                   BPT00200StreamingServiceRef.BPT00200StreamingServiceClient)(e_ServiceClientType.Streaming, cServiceNameStreaming)

        Dim loEx As New R_Exception
        Dim llList As List(Of BPT00200StreamDTO) = New List(Of BPT00200StreamDTO)
        Dim loMsg As ServiceModel.Channels.Message
        Dim loRtn As IEnumerable(Of Byte())

        Dim loResult As List(Of BPT00200ServiceRef.BPT00200DTO) = New List(Of BPT00200ServiceRef.BPT00200DTO)

        Try
            ' The property ID travels in the streaming context, since getTenantList takes no
            ' arguments.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)
            loMsg = loResultStream.getTenantList()

            loRtn = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)

            llList = R_Utility.R_CombineData(Of BPT00200StreamDTO)(loRtn)
            For Each loRtnData As BPT00200StreamDTO In llList
                If loRtnData IsNot Nothing Then
                    With loRtnData
                        loResult.Add(New BPT00200ServiceRef.BPT00200DTO() With {
                                    ._CTENANT_ID = loRtnData.CTENANT_ID,
                                    ._CTENANT_NAME = loRtnData.CTENANT_NAME
                                    })
                    End With
                Else
                    ' A Nothing entry ends the list, and any rows after it are dropped.
                    Exit For
                End If

            Next
            poListEntityResult = loResult

            ' Closing here leaves the client Closed, so the Finally block skips Abort; on any
            ' error the client is aborted instead.
            loResultStream.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' A service fault carries the server's own R_Error list, which is copied unchanged;
            ' other faults add their message with no number.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loResultStream IsNot Nothing AndAlso loResultStream.State <> CommunicationState.Closed Then
                loResultStream.Abort()
            End If
        End Try

        If loEx.Haserror Then
            ' Errors are thrown to the grid rather than displayed here, unlike in the init
            ' handler.
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
End Class
