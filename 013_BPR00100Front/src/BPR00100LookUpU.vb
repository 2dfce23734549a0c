' Shows a grid of units for a property chosen by the calling form. The master form passes a DTO,
' which is kept in goPar. The grid's list-record handler sends that DTO's CPROPERTY_ID through the
' streaming context, reads the streamed unit rows and rebuilds each one as a service DTO with only
' unit type and name filled. The master's init must run before the list handler, because that
' handler reads goPar.
Imports R_Common
Imports R_FrontEnd
Imports BPR00100Common
Imports BPR00100Front.BPR00100ServiceRef
Imports System.Linq.Expressions
Imports System.ServiceModel.Channels

Public Class BPR00100LookUpU
    Inherits R_FrontEnd.R_FormBase
    Const cServiceNameStreaming As String = "BPR00100Service/BPR00100StreamingService.svc"

    Dim goPar As BPR00100ServiceRef.BPR00100DTO

    Private Sub BPR00100LookUp_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Try
            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPR00100ServiceRef.BPR00100DTO)
            End If
            ' Refreshes the grid with an empty criteria object; the list handler below never reads
            ' poEntity, so nothing in this object filters the rows.
            gv.R_RefreshGrid(New Object)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub gv_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim loStreamSvcCaller As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(
                                                                        Of BPR00100StreamingServiceRef.IBPR00100StreamingService,
                                                                        BPR00100StreamingServiceRef.BPR00100StreamingServiceClient
                                                                      )(
                                                                            R_FrontEnd.e_ServiceClientType.R_Streaming10002,
                                                                            cServiceNameStreaming
                                                                        )
        Dim llRtn As IEnumerable(Of Byte())
        Dim loEx As New R_Exception
        Dim loResult As New List(Of BPR00100CommonDTO)
        Dim loResultService As New List(Of BPR00100ServiceRef.BPR00100DTO)

        Try
            ' This must be set before getUnitLookupList, because the property id reaches the
            ' service through this context rather than as a call argument.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)
            Dim llRes As Message = loStreamSvcCaller.getUnitLookupList()

            llRtn = R_StreamUtility(Of Byte()).ReadFromMessage(llRes)
            ' Merges the streamed byte chunks back into a list of common DTOs.
            loResult = R_Utility.R_CombineData(Of BPR00100CommonDTO)(llRtn)

            For Each R_DTO As BPR00100CommonDTO In loResult
                If R_DTO IsNot Nothing Then
                    With R_DTO
                        loResultService.Add(New BPR00100ServiceRef.BPR00100DTO With
                        {
                            ._CUNIT_TYPE = R_DTO.CUNIT_TYPE,
                            ._CUNIT_TYPE_NAME = R_DTO.CUNIT_TYPE_NAME
                        })
                    End With
                Else
                    ' The first Nothing entry ends the loop, so any entries after it are dropped.
                    Exit For
                End If
            Next

            If loResultService.Count > 0 Then
                poListEntityResult = loResultService
            Else
                ' With no rows, poListEntityResult is left as passed in and the binding source is
                ' emptied instead.
                bsLookup.Clear()
            End If
            loStreamSvcCaller.Close()
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' Faults that carry server-side detail add their whole exception list rather than a
            ' single wrapped error.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex2 As ServiceModel.FaultException
            loEx.Add(ex2)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' On any error the channel is aborted instead of closed, and then the collected errors
            ' are rethrown to the caller.
            loStreamSvcCaller.Abort()
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    Private Sub gv_KeyDown(sender As Object, e As KeyEventArgs) Handles gv.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
