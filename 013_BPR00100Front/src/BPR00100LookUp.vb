' Implements a lookup form that lists e-form records for one property. When the master form opens
' it, the form stores the passed DTO in goPar and fills the e-form type combo from the streaming
' service, sending that DTO's property ID. The search button refreshes the grid, and the grid's
' list-record handler streams matching rows filtered by the same property ID and the combo's
' selected value. Both service calls need goPar to be set first by the init handler. Errors go
' into an R_Exception and are rethrown or displayed.
Imports R_Common
Imports R_FrontEnd
Imports BPR00100Front.BPR00100ServiceRef

Public Class BPR00100LookUp
    Private Const cServiceName As String = "BPR00100Service/BPR00100Service.svc"
    Private Const cServiceNameStreaming As String = "BPR00100Service/BPR00100StreamingService.svc"
    ''' <summary>
    ''' Parameter DTO from the master form, kept so the later grid fetch can reuse its property ID.
    ''' </summary>
    Private goPar As BPR00100ServiceRef.BPR00100DTO
    Private Sub GetCmbEFormType(lcPar As String)
        Dim loEx As New R_Exception
        Dim ms As System.ServiceModel.Channels.Message
        Dim lc As BPR00100Front.BPR00100StreamingServiceRef.BPR00100StreamingServiceClient =
            CType(R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService,
            BPR00100Front.BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingClientType, cServiceNameStreaming), BPR00100Front.BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)

        Try

            Dim dics As New Dictionary(Of String, Object)
            Dim liStream As IEnumerable(Of Byte())
            Dim loResult As New List(Of BPR00100Common.ComboBoxDTO) ' Result from Read Streaming
            Dim loResult2 As New List(Of BPR00100Common.ComboBoxDTO)
            dics("CPROPERTY_ID") = lcPar


            ' The streaming context must be set before the call, because the service takes
            ' CPROPERTY_ID from it rather than from an argument.
            R_Utility.R_SetStreamingContext(dics)
            ms = lc.GetCmbEFormType()
            liStream = R_StreamUtility(Of Byte()).ReadFromMessage(ms)

            loResult = R_Utility.R_CombineData(Of BPR00100Common.ComboBoxDTO)(liStream)
            ' Copying stops at the first Nothing entry, so [A, B, Nothing, C] binds only A and B.
            For Each r In loResult
                If r IsNot Nothing Then
                    loResult2.Add(r)

                Else
                    Exit For
                End If
            Next
            bsCmbeFormType.DataSource = loResult2

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed even when the call failed, so errors are rethrown only after it
            ' is released.
            If lc IsNot Nothing Then
                If lc.State <> ServiceModel.CommunicationState.Closed Then
                    lc.Close()
                End If
                lc = Nothing
            End If
        End Try

        ' The rethrown error reaches the init handler's Catch, which adds it to its own list and
        ' displays it.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    Private Sub BPR00100LookUp_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Try
            ' A Nothing parameter keeps any earlier goPar; if none was ever set, reading its
            ' property ID on the next step fails and that error is displayed.
            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPR00100ServiceRef.BPR00100DTO)
            End If

            GetCmbEFormType(goPar._CPROPERTY_ID)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub gv_KeyDown(sender As System.Object, e As KeyEventArgs) Handles gv.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub gv_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim loEx As New R_Exception
        Dim loClient As BPR00100Front.BPR00100StreamingServiceRef.BPR00100StreamingServiceClient
        Dim ms As System.ServiceModel.Channels.Message
        Dim liStream As IEnumerable(Of Byte())
        Dim loResult As New List(Of BPR00100Common.BPR00100CommonDTO) ' Result from Read Streaming
        Dim loRtn As New List(Of BPR00100ServiceRef.BPR00100DTO)
        'Setup Connection to Service 

        loClient = CType(R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100Front.BPR00100StreamingServiceRef.IBPR00100StreamingService,
        BPR00100Front.BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingClientType, cServiceNameStreaming), BPR00100Front.BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)

        Try

            ' Both filters go into the streaming context, and the transaction code is whatever the
            ' combo holds at the time of the search.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)
            R_Utility.R_SetStreamingContext("CTRANSACTION_CODE", Me.cmbeFormType.SelectedValue)


            ms = loClient.geteFormLookupList()
            liStream = R_StreamUtility(Of Byte()).ReadFromMessage(ms)

            loResult = R_Utility.R_CombineData(Of BPR00100Common.BPR00100CommonDTO)(liStream)
            ' As in the combo load, rows after the first Nothing are dropped; each kept row is
            ' copied into a service DTO with the same eight fields.
            For Each r In loResult
                If r IsNot Nothing Then
                    Dim loTemp = r

                    loRtn.Add(New BPR00100ServiceRef.BPR00100DTO With {
                              ._CREFERENCE_NO = r.CREFERENCE_NO,
                              ._CREFERENCE_DATE = r.CREFERENCE_DATE,
                              ._CUNIT_TYPE = r.CUNIT_TYPE,
                              ._CTRANSACTION_STATUS_DESC = r.CTRANSACTION_STATUS_DESC,
                              ._CWORKING_STATUS_DESC = r.CWORKING_STATUS_DESC,
                              ._CTENANT_ID = r.CTENANT_ID,
                              ._CTENANT_NAME = r.CTENANT_NAME,
                              ._CTRANSACTION_CODE = r.CTRANSACTION_CODE
                              })
                    loTemp = Nothing
                Else
                    Exit For
                End If
            Next

            ' With no rows, the result parameter is left untouched and the lookup binding source
            ' is emptied instead.
            If loRtn.Count > 0 Then
                poListEntityResult = loRtn
            Else
                bsLookup.Clear()
            End If
            ' Close runs only on success, so an exception before this line leaves the client open
            ' for the Finally block to abort.
            loClient.Close()


        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            ' A typed service fault supplies its own list of errors, which are added one by one
            ' rather than as a single fault.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> ServiceModel.CommunicationState.Closed Then loClient.Abort()
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Dim loEx As New R_Exception
        Try
            gv.R_RefreshGrid(New Object)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Called without checking Haserror, unlike the other handlers.
        Me.R_DisplayException(loEx)
    End Sub
End Class
