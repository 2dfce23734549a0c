' Shows a lookup list of tenants, each with an ID and a name, for the property passed in by the
' calling form. On init the form stores the caller's DTO and refreshes the grid, which raises the
' grid's list-record event. That handler sends the property ID through the streaming context and
' calls the streaming service. It then combines the streamed byte chunks into common DTOs and maps
' them into the service-reference DTOs that the grid binds. Pressing Escape in the grid closes the
' form.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Public Class BPR00100LookUpT
    Inherits R_FormBase

    Private Const cServiceNameStreaming As String = "BPR00100Service/BPR00100StreamingService.svc"
    Private goPar As BPR00100ServiceRef.BPR00100DTO

    ''' <summary>
    ''' The parameter must be stored before the refresh on the next line, because the refresh runs
    ''' gv_R_ServiceGetListRecord, which reads goPar. Errors are collected and displayed here rather
    ''' than rethrown.
    ''' </summary>
    Private Sub BPR00100LookUp_R_Init_From_Master(poParameter As Object) Handles MyBase.R_Init_From_Master
        Dim loEx As New R_Exception
        Try
            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPR00100ServiceRef.BPR00100DTO)
            End If
            gv.R_RefreshGrid(New Object())
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub gv_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles gv.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub gv_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord

        Dim lcls As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient
        Dim lcRtn As R_Common.R_Exception
        'Getting Data With Streaming
        Dim lloRtn As System.Collections.Generic.IEnumerable(Of Byte())
        Dim lmsg As Message
        Dim llstAllDetail As List(Of BPR00100Common.BPR00100CommonDTO)
        Dim llstReturn As List(Of BPR00100ServiceRef.BPR00100DTO)

        lcls = R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100StreamingServiceRef.IBPR00100StreamingService, BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceNameStreaming)
        lcRtn = New R_Exception
        llstAllDetail = New List(Of BPR00100Common.BPR00100CommonDTO)
        llstReturn = New List(Of BPR00100ServiceRef.BPR00100DTO)

        Try
            ' The property ID is placed in the streaming context before getTenantLookupList is
            ' called.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)

            lmsg = lcls.getTenantLookupList()
            'Read Stream 
            lloRtn = R_StreamUtility(Of Byte()).ReadFromMessage(lmsg)
            'Combine stream to object
            llstAllDetail = R_Utility.R_CombineData(Of BPR00100Common.BPR00100CommonDTO)(lloRtn)
            'Mapping From DTO Common to Front
            For Each llcldto In llstAllDetail
                ' Mapping stops at the first Nothing entry, so any entries after it are dropped.
                If llcldto IsNot Nothing Then
                    With llcldto
                        llstReturn.Add(New BPR00100ServiceRef.BPR00100DTO With {
                                       ._CTENANT_ID = llcldto.CTENANT_ID,
                                       ._CTENANT_NAME = llcldto.CTENANT_NAME
                                       })

                    End With
                Else
                    Exit For
                End If
            Next
            ' When no rows are mapped, poListEntityResult is left unset and the binding source is
            ' cleared instead.
            If llstReturn.Count > 0 Then
                poListEntityResult = llstReturn
            Else
                bsLookup.Clear()
            End If

            lcls.Close()
        Catch ex As System.ServiceModel.FaultException(Of R_ServiceExceptions)
            ' Service faults carry a list of exceptions, and each one is merged into the collected
            ' errors.
            lcRtn.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            lcRtn.Add(ex)
        Catch ex As Exception
            lcRtn.Add(ex)
        End Try
        ' The client is closed only on success; on any error it is aborted and the collected
        ' errors are rethrown to the grid.
        If lcRtn.Haserror Then
            lcls.Abort()
            lcRtn.ThrowExceptionIfErrors()
        End If
    End Sub

End Class
