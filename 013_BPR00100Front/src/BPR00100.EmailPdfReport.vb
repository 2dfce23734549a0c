' Supplies a report component, CLS, with its data and layout by handling the events that CLS
' raises. Filter choices on the form go into a parameter dictionary, which is set as the streaming
' context. A streaming service call then returns byte chunks, and these are combined into a list
' of BPR00100CommonDTO rows. Date fields in each row are reformatted for display before the list
' goes back through the ByRef argument. Each handler opens its own service client and closes it in
' Finally. Errors are collected in an R_Exception and thrown only after the client is closed.
Imports R_Common
Imports R_FrontEnd
Imports BPR00100Common
Imports BPR00100FrontResources
Imports BIMASAKTI_LookUp
Imports ClientHelper

Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Returns the main report rows through poData. When no usable row comes back, poData is left
    ''' as it was and error PS016 is raised instead.
    ''' </summary>
    Private Sub CLS_R_GetData(ByRef poData As Object) Handles CLS.R_GetData
        Dim lcStreamingClient As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient
        Dim lcListData As List(Of BPR00100CommonDTO)
        Dim lcErr As New R_Exception
        Dim loResult As List(Of BPR00100CommonDTO)

        ' A new streaming client is made on every call, and the Finally block always closes or
        ' aborts it, so no channel outlives this handler.
        lcStreamingClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100StreamingServiceRef.IBPR00100StreamingService, BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
        lcListData = New List(Of BPR00100CommonDTO)

        Dim lcMessage As System.ServiceModel.Channels.Message = Nothing
        Dim lcDTo As New BPR00100ServiceRef.BPR00100DTO
        Dim loDataStream As IEnumerable(Of Byte())
        Dim loDictParam As Dictionary(Of String, Object)

        Try

            ' The service takes its filters from this dictionary, not from call arguments.
            ' CREPORT_TYPE is "SR" when the summary option is checked, "DR" when the detail option
            ' is checked, and "ER" when neither is. CTRANSACTION_CODE is GCTRANSCODE when
            ' rbSelectedeForm is checked, and otherwise the eForm type combo's value. Unit and
            ' tenant IDs are sent as "" unless their radio button is checked. Dates are sent as
            ' yyyyMMdd text, or "" when no date is set.
            loDictParam = New Dictionary(Of String, Object)() From
                            {{"CPROPERTY_ID", cmbProperty.SelectedValue},
                             {"CPERIOD_FROM", IIf(dtpFrom.Value <> Nothing, setStringFromDateTime(dtpFrom.Value, DateTimeFormat.yyyyMMdd), "")},
                             {"CPERIOD_TO", IIf(dtpTo.Value <> Nothing, setStringFromDateTime(dtpTo.Value, DateTimeFormat.yyyyMMdd), "")},
                             {"CREPORT_TYPE", IIf(rbSummaryReport.IsChecked = True, "SR", IIf(rbDetailReport.IsChecked = True, "DR", "ER"))},
                             {"LALL_EFORM", cbAlleForm.Checked},
                             {"CTRANSACTION_CODE", IIf(rbSelectedeForm.IsChecked = True, GCTRANSCODE, cmbeFormType.SelectedValue)},
                             {"LALL_UNIT", cbAllUnit.Checked},
                             {"CUNIT_TYPE", IIf(rbUnit.IsChecked = True, GCUNITID, "")},
                             {"CTENANT_ID", IIf(rbTenant.IsChecked = True, GCTENANTID, "")},
                             {"LDRAFT", cbDraft.Checked},
                             {"LOPEN", cbOpen.Checked},
                             {"LINPROGRESS", cbInprogress.Checked},
                             {"LAPPROVED", cbApproved.Checked},
                             {"LCLOSED", cbClosed.Checked},
                             {"LREJECTED", cbRejected.Checked},
                             {"LCANCELLED", cbCancelled.Checked},
                             {"CLANG_ID", VAR_CLANG_ID},
                             {"CREFERENCE_NO", VAR_CREFERENCE_NO},
                             {"CUSER_ID", VAR_CUSER_ID}}

            ' getReport takes no parameters, so the context must be set before the call for the
            ' filters to reach the service.
            R_Utility.R_SetStreamingContext(loDictParam)

            lcMessage = lcStreamingClient.getReport()

            ' The reply arrives as a sequence of byte arrays, and R_CombineData rebuilds the typed
            ' row list from them.
            loDataStream = R_StreamUtility(Of Byte()).ReadFromMessage(lcMessage)

            loResult = R_Utility.R_CombineData(Of BPR00100CommonDTO)(loDataStream)

            '-----------------
            '-Date Formating-
            For Each lcRow As BPR00100CommonDTO In loResult
                ' A Nothing row ends the loop, so any rows after it are dropped. If the first row
                ' is Nothing, the result counts as empty.
                If lcRow IsNot Nothing Then
                    With lcRow
                        ' Blank or whitespace-only dates are set to "" so the report shows an
                        ' empty field. Only non-blank dates go through setDisplayDateTime, which
                        ' turns the stored date text into its display form.
                        If Not String.IsNullOrWhiteSpace(.CREFERENCE_DATE) Then
                            .CREFERENCE_DATE = setDisplayDateTime(.CREFERENCE_DATE)
                        Else
                            .CREFERENCE_DATE = ""
                        End If
                        If Not String.IsNullOrWhiteSpace(.CWORK_SCH_DATE_FROM) Then
                            .CWORK_SCH_DATE_FROM = setDisplayDateTime(.CWORK_SCH_DATE_FROM)
                        Else
                            .CWORK_SCH_DATE_FROM = ""
                        End If
                        If Not String.IsNullOrWhiteSpace(.CWORK_SCH_DATE_TO) Then
                            .CWORK_SCH_DATE_TO = setDisplayDateTime(.CWORK_SCH_DATE_TO)
                        Else
                            .CWORK_SCH_DATE_TO = ""
                        End If
                    End With
                    lcListData.Add(lcRow)
                Else
                    Exit For
                End If
            Next
            ' Exit Try skips the assignment to poData but still runs Finally, so the client is
            ' closed before PS016 is thrown at the end.
            If lcListData.Count = 0 Or lcListData Is Nothing Then
                lcErr.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS016", Nothing, ""))
                Exit Try
            End If
            poData = lcListData

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' A typed service fault carries a list of server-side errors, and each one is copied
            ' into lcErr on its own.
            lcErr.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            lcErr.Add(ex)
        Catch ex As Exception
            lcErr.Add(ex)
        Finally
            ' A faulted channel cannot be closed cleanly, so it is aborted. A healthy channel is
            ' closed normally.
            If lcStreamingClient.State = ServiceModel.CommunicationState.Faulted Then lcStreamingClient.Abort() Else lcStreamingClient.Close()
        End Try

        ' Throwing only after Finally means that every error collected above reaches the caller at
        ' once, with the channel already released.
        lcErr.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Chooses the data source by sub-report file name. A name not listed here leaves poData
    ''' untouched.
    ''' </summary>
    Private Sub CLS_R_GetSubReportData(ByRef poData As Object, pcSubReportName As String) Handles CLS.R_GetSubReportData
        Select Case pcSubReportName
            Case "BPR00100FOWorkingPermitSubReport.rpt"
                Dim lcStreamingClient As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient
                Dim lcListData As List(Of BPR00100CommonDTO)
                Dim lcErr As New R_Exception
                Dim loResult As List(Of BPR00100CommonDTO)

                lcStreamingClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100StreamingServiceRef.IBPR00100StreamingService, BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
                lcListData = New List(Of BPR00100CommonDTO)

                Dim lcMessage As System.ServiceModel.Channels.Message = Nothing
                Dim lcDTo As New BPR00100ServiceRef.BPR00100DTO

                Try
                    ' The sub-report needs only the property, transaction code and session values.
                    ' CTRANSACTION_CODE is "" unless rbSelectedeForm is checked, unlike the main
                    ' report, which falls back to the combo value.
                    Dim loDictParam As New Dictionary(Of String, Object)() From
                                    {{"CPROPERTY_ID", cmbProperty.SelectedValue},
                                     {"CTRANSACTION_CODE", IIf(rbSelectedeForm.IsChecked = True, GCTRANSCODE, "")},
                                     {"CLANG_ID", VAR_CLANG_ID},
                                     {"CREFERENCE_NO", VAR_CREFERENCE_NO},
                                     {"CUSER_ID", VAR_CUSER_ID}}

                    R_Utility.R_SetStreamingContext(loDictParam)

                    ' Uses the same flow as the main report, but calls getSubReport and reformats
                    ' only CREFERENCE_DATE.
                    lcMessage = lcStreamingClient.getSubReport()

                    Dim loDataStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcMessage)
                    loResult = R_Utility.R_CombineData(Of BPR00100CommonDTO)(loDataStream)

                    For Each lcRow As BPR00100CommonDTO In loResult
                        If lcRow IsNot Nothing Then

                            With lcRow
                                If Not String.IsNullOrWhiteSpace(.CREFERENCE_DATE) Then
                                    .CREFERENCE_DATE = setDisplayDateTime(.CREFERENCE_DATE)
                                Else
                                    .CREFERENCE_DATE = ""
                                End If
                            End With
                            lcListData.Add(lcRow)
                        Else
                            Exit For
                        End If
                    Next
                    ' An empty result does not raise an error here. It becomes one placeholder row
                    ' whose CTRANSACTION_CODE is a single space, so the sub-report still gets a
                    ' non-empty list.
                    If lcListData.Count = 0 Or lcListData Is Nothing Then
                        Dim loEmptyRow As New BPR00100CommonDTO()
                        loEmptyRow.CTRANSACTION_CODE = " "
                        lcListData.Add(loEmptyRow)
                    End If
                    poData = lcListData

                Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
                    lcErr.ErrorList.AddRange(ex.Detail.Exceptions)
                Catch ex As ServiceModel.FaultException
                    lcErr.Add(ex)
                Catch ex As Exception
                    lcErr.Add(ex)
                Finally
                    If lcStreamingClient.State = ServiceModel.CommunicationState.Faulted Then lcStreamingClient.Abort() Else lcStreamingClient.Close()
                End Try
                lcErr.ThrowExceptionIfErrors()

            ' Same pattern, but calls getSubReport2 and formats CASSIGNMENT_DATE. The variables
            ' ending in 1 keep this branch's client and errors apart from the other case.
            Case "BPR00100APPRLISTSubReport.rpt"

                Dim lcStreamingClient1 As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient
                Dim lcListData1 As List(Of BPR00100CommonDTO)
                Dim lcErr1 As New R_Exception
                Dim loResult1 As List(Of BPR00100CommonDTO)

                lcStreamingClient1 = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100StreamingServiceRef.IBPR00100StreamingService, BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
                lcListData1 = New List(Of BPR00100CommonDTO)

                Dim lcMessage1 As System.ServiceModel.Channels.Message = Nothing
                Dim lcDTo1 As New BPR00100ServiceRef.BPR00100DTO

                Try
                    Dim loDictParam As New Dictionary(Of String, Object)() From
                                    {{"CPROPERTY_ID", cmbProperty.SelectedValue},
                                     {"CTRANSACTION_CODE", IIf(rbSelectedeForm.IsChecked = True, GCTRANSCODE, "")},
                                     {"CLANG_ID", VAR_CLANG_ID},
                                     {"CREFERENCE_NO", VAR_CREFERENCE_NO},
                                     {"CUSER_ID", VAR_CUSER_ID}}

                    R_Utility.R_SetStreamingContext(loDictParam)

                    lcMessage1 = lcStreamingClient1.getSubReport2()

                    Dim loDataStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcMessage1)
                    loResult1 = R_Utility.R_CombineData(Of BPR00100CommonDTO)(loDataStream)

                    For Each lcRow As BPR00100CommonDTO In loResult1
                        If lcRow IsNot Nothing Then

                            With lcRow
                                If Not String.IsNullOrWhiteSpace(.CASSIGNMENT_DATE) Then
                                    .CASSIGNMENT_DATE = setDisplayDateTime(.CASSIGNMENT_DATE)
                                Else
                                    .CASSIGNMENT_DATE = ""
                                End If
                            End With
                            lcListData1.Add(lcRow)
                        Else
                            Exit For
                        End If
                    Next
                    ' Same single-row placeholder as the first sub-report when nothing comes back.
                    If lcListData1.Count = 0 Or lcListData1 Is Nothing Then
                        Dim loEmptyRow1 As New BPR00100CommonDTO()
                        loEmptyRow1.CTRANSACTION_CODE = " "
                        lcListData1.Add(loEmptyRow1)
                    End If
                    poData = lcListData1

                Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
                    lcErr1.ErrorList.AddRange(ex.Detail.Exceptions)
                Catch ex As ServiceModel.FaultException
                    lcErr1.Add(ex)
                Catch ex As Exception
                    lcErr1.Add(ex)
                Finally
                    If lcStreamingClient1.State = ServiceModel.CommunicationState.Faulted Then lcStreamingClient1.Abort() Else lcStreamingClient1.Close()
                End Try
                lcErr1.ThrowExceptionIfErrors()
        End Select
    End Sub
    ''' <summary>
    ''' Picks the main layout file from GCTRANSCODE: 110010 gives the working permit layout, 110020
    ''' or 110030 the goods permit layout, and 110040 the overtime request layout. Any other code
    ''' leaves FileName unset, and the document is still returned.
    ''' </summary>
    Private Sub CLS_R_InstantiateReport(ByRef poTargetReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles CLS.R_InstantiateReport
        Dim lcErr As New R_Exception
        Dim lcRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try

            If GCTRANSCODE = "110010" Then
                ' The layout path is the configured report folder from
                ' U_GlobalVar.DTO.cReportFilePath plus a backslash and the file name.
                lcRpt.FileName = U_GlobalVar.DTO.cReportFilePath + "\BPR00100FOWorkingPermitReport.rpt"
            ElseIf GCTRANSCODE = "110020" Or GCTRANSCODE = "110030" Then
                lcRpt.FileName = U_GlobalVar.DTO.cReportFilePath + "\BPR00100FOGoodsPermitReport.rpt"
            ElseIf GCTRANSCODE = "110040" Then
                lcRpt.FileName = U_GlobalVar.DTO.cReportFilePath + "\BPR00100OvertimeRequestReport.rpt"
            End If
            poTargetReport = lcRpt

        Catch ex As Exception
            ' Loading the layout file can fail, for example when the file is missing. The error is
            ' collected and thrown after the Try, so poTargetReport may not be assigned.
            lcErr.Add(ex)
        End Try
        lcErr.ThrowExceptionIfErrors()
    End Sub

End Class
