' Shows a lookup grid of tenants for the property passed in by the calling form, and Escape closes
' it. On init the form keeps the parameter DTO and refreshes the grid. The refresh raises the
' grid's list request, which calls the streaming service with that property id. It then rebuilds
' the streamed rows as DTOs holding only tenant id and name. Errors are gathered into an
' R_Exception and then shown or rethrown.
Imports R_Common
Imports R_FrontEnd

Public Class BPI00200LookUp
    Private Const cServiceName As String = "BPI00200Service/BPI00200Service.svc"
    Private Const cServiceNameStreaming As String = "BPI00200Service/BPI00200StreamingService.svc"

    ''' <summary>
    ''' Set at init and read later by the list request for its property id.
    ''' </summary>
    Private goPar As BPI00200ServiceRef.BPI00200DTO

    Private Sub BPI00200LookUp_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception

        Try

            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPI00200ServiceRef.BPI00200DTO)
            End If

            ' Triggers gv_R_ServiceGetListRecord, so the parameter must be stored first.
            gv.R_RefreshGrid(New Object)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If

    End Sub

    Private Sub gv_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gv.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub gv_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim lcls As BPI00200StreamingServiceRef.BPI00200StreamingServiceClient
        lcls = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00200StreamingServiceRef.IBPI00200StreamingService,
        BPI00200StreamingServiceRef.BPI00200StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingService, cServiceNameStreaming)

        Dim loEx As R_Exception
        Dim loResult As List(Of BPI00200Common.BPI00200StreamDTO)
        Dim loRtn As IEnumerable(Of Byte())
        Dim loListTenant As List(Of BPI00200ServiceRef.BPI00200DTO)
        Dim loStreamResult As System.ServiceModel.Channels.Message


        loEx = New R_Exception
        loResult = New List(Of BPI00200Common.BPI00200StreamDTO)

        loListTenant = New List(Of BPI00200ServiceRef.BPI00200DTO)

        Try
            ' The service receives the property id through the streaming context, not as a call
            ' argument.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)

            loStreamResult = lcls.getTenantList
            loRtn = R_StreamUtility(Of Byte()).ReadFromMessage(loStreamResult)
            ' Joins the streamed byte chunks back into typed rows.
            loResult = R_Utility.R_CombineData(Of BPI00200Common.BPI00200StreamDTO)(loRtn)
            For Each lObj As BPI00200Common.BPI00200StreamDTO In loResult
                If lObj IsNot Nothing Then
                    With lObj

                        With loListTenant
                            .Add(New BPI00200ServiceRef.BPI00200DTO With {
                                ._CTENANT_ID = lObj.CTENANT_ID,
                                ._CTENANT_NAME = lObj.CTENANT_NAME
                            })
                        End With

                    End With
                Else
                    ' Reading stops at the first Nothing entry, so any later rows are not listed.
                    Exit For
                End If
            Next
            poListEntityResult = loListTenant

            lcls.Close()

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Aborts the channel when Close was not reached, for example after an exception.
            If lcls.State <> ServiceModel.CommunicationState.Closed Then lcls.Abort()
        End Try

        ' Errors are rethrown to the grid's caller instead of being displayed here.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

End Class
