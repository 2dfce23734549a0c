' Lookup form that lists the tenants of one property. On init the master form passes a
' BPT00400DTO, which is kept, and the grid is refreshed. The refresh triggers the list-record
' handler. That handler puts the property ID into the streaming context and calls the streaming
' service for the tenant list. It rebuilds the returned byte chunks into stream DTOs and copies
' each tenant's ID and name into BPT00400DTO rows for the grid. Pressing Escape in the grid closes
' the form.
Imports R_Common
Imports R_FrontEnd
Imports BPT00400Common
Imports BPT00400Front.BPT00400ServiceRef


Public Class BPT00400LookUp

#Region "Constant"
    Const cServiceName As String = "BPT00400Service/BPT00400Service.svc"
    Const cServiceNameStreaming As String = "BPT00400Service/BPT00400StreamingService.svc"

#End Region

#Region "Private Property"
    ''' <summary>
    ''' Holds the master's parameter; the list handler reads its _CPROPERTY_ID, so it must be
    ''' assigned before the grid refresh runs.
    ''' </summary>
    Private goPar As BPT00400DTO


#End Region

#Region "Event Handle"

    Private Sub BPT00400LookUp_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Try
            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPT00400DTO)
            End If
            gv.R_RefreshGrid(New Object)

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
        Dim loClient As BPT00400StreamingServiceRef.BPT00400StreamingServiceClient
        Dim loEx As R_Exception
        Dim lcListStream As List(Of BPT00400StreamDTO)
        Dim loResponse As System.ServiceModel.Channels.Message
        Dim complete As IEnumerable(Of Byte())
        Dim llListResult As List(Of BPT00400DTO)

        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400StreamingServiceRef.IBPT00400StreamingService, BPT00400StreamingServiceRef.BPT00400StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingService,
                                                                                                                                                                                             cServiceNameStreaming)
        loEx = New R_Exception
        lcListStream = New List(Of BPT00400StreamDTO)
        llListResult = New List(Of BPT00400DTO)
        Try
            ' The property ID is sent through the streaming context rather than as a call
            ' argument, so it has to be set before getTenantList is called.
            R_Common.R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)

            loResponse = loClient.getTenantList()

            complete = (R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(loResponse))
            lcListStream = R_Utility.R_CombineData(Of BPT00400StreamDTO)(complete)

            ' A Nothing entry ends the copy and every entry after it is dropped, so with three
            ' entries where the second is Nothing, the grid gets one row.
            For Each Tmp_Data As BPT00400StreamDTO In lcListStream
                If Tmp_Data IsNot Nothing Then
                    With Tmp_Data
                        llListResult.Add(New BPT00400DTO With {
                        ._CTENANT_ID = Tmp_Data.CTENANT_ID,
                        ._CTENANT_NAME = Tmp_Data.CTENANT_NAME
                    })

                    End With
                Else
                    Exit For
                End If
            Next

            poListEntityResult = llListResult

            loClient.Close()

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions) 'Tambahkan List of error dari service exception kedalam list of error di R_Exception
        Catch ex As System.ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Close is reached only on success, so after any failure the still-open client is
            ' aborted here to release the channel.
            If loClient.State <> System.ServiceModel.CommunicationState.Closed Then
                loClient.Abort()
            End If
        End Try

        ' Collected errors, including each entry from a service fault's detail list, are rethrown
        ' to the grid's caller instead of being shown here.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

#End Region


End Class
