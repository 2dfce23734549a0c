' Handles three print-button events on this partial form. One validates the filter controls, one
' picks the Crystal Reports file, and one fetches rows for two named subreports. The prepare
' handler collects validation errors into one R_Exception, focuses the first control that failed,
' and fills the label fields GCTRXSTATUS, GCREALSTATUS, GCEFORMTYPE and GCUNIT. The report and
' subreport handlers read the shared GCTRANSCODE and the VAR_ fields. The subreport handler passes
' filters to the streaming service through the streaming context, rebuilds the rows from byte
' chunks, formats dates for display, and guarantees at least one row.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports BPR00100Common
Imports BPR00100FrontResources
Imports ClientHelper
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Only the two subreport file names tested here get data. For any other name poData is left as
    ''' it came in.
    ''' </summary>
    Private Sub btnPrint_R_GetSubReportData(ByRef poData As Object, pcSubReportName As String) Handles btnPrint.R_GetSubReportData


        If pcSubReportName = "BPR00100FOWorkingPermitSubReport.rpt" Then
            ' A new streaming client is made on every call, and the Finally block below closes or
            ' aborts it.
            Dim loSvc As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100StreamingServiceRef.IBPR00100StreamingService, BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
            Dim loCurrentList As New List(Of BPR00100CommonDTO)()


            Dim loEx As New R_Exception
            Dim loRtn As Message = Nothing
            Dim loDataTmp As New BPR00100ServiceRef.BPR00100DTO
            Dim loResult As List(Of BPR00100CommonDTO)
            Dim loSerResult As IEnumerable(Of Byte())
            Dim loRSParam As Dictionary(Of String, Object)

            Try
                ' CTRANSACTION_CODE carries GCTRANSCODE only when the selected-eForm option is
                ' checked. Otherwise it is an empty string, so with Summary or Detail it is always
                ' "".
                loRSParam = New Dictionary(Of String, Object)
                With loRSParam
                    .Add("CPROPERTY_ID", cmbProperty.SelectedValue)
                    .Add("CTRANSACTION_CODE", IIf(rbSelectedeForm.IsChecked, GCTRANSCODE, ""))
                    .Add("CLANG_ID", VAR_CLANG_ID)
                    .Add("CREFERENCE_NO", VAR_CREFERENCE_NO)
                    .Add("CUSER_ID", VAR_CUSER_ID)
                End With

                ' getSubReport takes no arguments, so the filters reach the service only through
                ' this context, and it must be set before the call.
                R_Utility.R_SetStreamingContext(loRSParam)

                loRtn = loSvc.getSubReport()


                ' The reply message is read as a sequence of byte arrays, and R_CombineData
                ' rebuilds the full BPR00100CommonDTO list from those chunks.
                loSerResult = R_StreamUtility(Of Byte()).ReadFromMessage(loRtn)
                loResult = R_Utility.R_CombineData(Of BPR00100CommonDTO)(loSerResult)

                ' Rows are copied until the first Nothing entry. Any rows after a Nothing are
                ' dropped.
                For Each lData As BPR00100CommonDTO In loResult
                    If lData IsNot Nothing Then
                        With lData

                            'bug_R21-456_printreport_date_format
                            If Not String.IsNullOrWhiteSpace(lData.CREFERENCE_DATE) Then
                                ' A non-blank date is replaced by its display form. Blank or
                                ' whitespace-only dates become "" so the report never shows
                                ' spaces.
                                lData.CREFERENCE_DATE = BIMASAKTI_LookUp.Common.setDisplayDateTime(lData.CREFERENCE_DATE)
                            Else
                                lData.CREFERENCE_DATE = ""
                            End If

                        End With

                        loCurrentList.Add(lData)

                    Else
                        Exit For
                    End If

                Next

                ' When no row survived, one placeholder row whose CTRANSACTION_CODE is a single
                ' space is added, so the subreport always receives at least one record.
                If loCurrentList.Count = 0 Or loCurrentList Is Nothing Then
                    Dim loDataO As New BPR00100CommonDTO
                    loDataO.CTRANSACTION_CODE = " "
                    loCurrentList.Add(loDataO)
                End If
                ' poData is set only when the whole fetch succeeds. On any exception it keeps its
                ' incoming value.
                poData = loCurrentList

            Catch ex As FaultException(Of R_ServiceExceptions)
                ' Server-side errors arrive inside the fault detail, and their individual entries
                ' are merged into loEx rather than wrapping the fault itself.
                loEx.ErrorList.AddRange(ex.Detail.Exceptions)
            Catch ex As FaultException
                loEx.Add(ex)
            Catch ex As Exception
                loEx.Add(ex)
            Finally
                ' A faulted WCF channel cannot be closed cleanly, so it is aborted instead.
                ' Otherwise Close releases it.
                If loSvc.State = ServiceModel.CommunicationState.Faulted Then loSvc.Abort() Else loSvc.Close()
            End Try
            ' Errors are raised only after the client is released, so the channel is disposed of
            ' even on failure.
            loEx.ThrowExceptionIfErrors()

        ElseIf pcSubReportName = "BPR00100APPRLISTSubReport.rpt" Then

            ' Same flow as the branch above, but it calls getSubReport2 and formats
            ' CASSIGNMENT_DATE instead of CREFERENCE_DATE.
            Dim loSvc As BPR00100StreamingServiceRef.BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPR00100StreamingServiceRef.IBPR00100StreamingService, BPR00100StreamingServiceRef.BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
            Dim loCurrentList As New List(Of BPR00100CommonDTO)()


            Dim loEx As New R_Exception
            Dim loRtn As Message = Nothing
            Dim loDataTmp As New BPR00100ServiceRef.BPR00100DTO
            Dim loResult As List(Of BPR00100CommonDTO)
            Dim loSerResult As IEnumerable(Of Byte())
            Dim loRSParam As Dictionary(Of String, Object)

            Try
                loRSParam = New Dictionary(Of String, Object)
                With loRSParam
                    .Add("CPROPERTY_ID", cmbProperty.SelectedValue)
                    .Add("CTRANSACTION_CODE", IIf(rbSelectedeForm.IsChecked, GCTRANSCODE, ""))
                    .Add("CLANG_ID", VAR_CLANG_ID)
                    .Add("CREFERENCE_NO", VAR_CREFERENCE_NO)
                    .Add("CUSER_ID", VAR_CUSER_ID)
                End With

                R_Utility.R_SetStreamingContext(loRSParam)

                loRtn = loSvc.getSubReport2()


                loSerResult = R_StreamUtility(Of Byte()).ReadFromMessage(loRtn)
                loResult = R_Utility.R_CombineData(Of BPR00100CommonDTO)(loSerResult)

                For Each lData As BPR00100CommonDTO In loResult
                    If lData IsNot Nothing Then
                        With lData

                            ' Blank assignment dates become "", and others are converted to
                            ' display format, just as reference dates are in the branch above.
                            If Not String.IsNullOrWhiteSpace(lData.CASSIGNMENT_DATE) Then
                                lData.CASSIGNMENT_DATE = BIMASAKTI_LookUp.Common.setDisplayDateTime(lData.CASSIGNMENT_DATE)
                            Else
                                lData.CASSIGNMENT_DATE = ""
                            End If

                        End With

                        loCurrentList.Add(lData)

                    Else
                        ' As above, a Nothing entry ends the copy and later rows are discarded.
                        Exit For
                    End If

                Next

                ' An empty result again yields one placeholder row with a space in
                ' CTRANSACTION_CODE.
                If loCurrentList.Count = 0 Or loCurrentList Is Nothing Then
                    Dim loDataO As New BPR00100CommonDTO
                    loDataO.CTRANSACTION_CODE = " "
                    loCurrentList.Add(loDataO)
                End If
                poData = loCurrentList

            Catch ex As FaultException(Of R_ServiceExceptions)
                loEx.ErrorList.AddRange(ex.Detail.Exceptions)
            Catch ex As FaultException
                loEx.Add(ex)
            Catch ex As Exception
                loEx.Add(ex)
            Finally
                If loSvc.State = ServiceModel.CommunicationState.Faulted Then loSvc.Abort() Else loSvc.Close()
            End Try
            loEx.ThrowExceptionIfErrors()

        End If
    End Sub

    ''' <summary>
    ''' Builds the report path from U_GlobalVar.DTO.cReportFilePath plus a backslash and a file name
    ''' chosen by the report-type options. If no branch matches, poTargetReport is left unchanged.
    ''' </summary>
    Private Sub btnPrint_R_InstantiateReport(ByRef poTargetReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles btnPrint.R_InstantiateReport


        If rbSummaryReport.IsChecked = True Then
            Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100SummaryReport.rpt"
            poTargetReport = reportDocument
        ElseIf rbDetailReport.IsChecked = True Then
            ' The all-unit check takes priority. With it set, DetailA is used whatever the eForm
            ' choice. Otherwise an unchecked all-eForm option gives DetailA3 and a checked one
            ' gives DetailA2.
            If cbAllUnit.Checked = True Then
                Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100DetailAReport.rpt"
                poTargetReport = reportDocument
            ElseIf cbAlleForm.Checked = False Then
                Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100DetailA3Report.rpt"
                poTargetReport = reportDocument
            Else
                Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100DetailA2Report.rpt"
                poTargetReport = reportDocument
            End If
        ElseIf rbSelectedeForm.IsChecked = True Then
            ' The selected eForm's transaction code picks the layout. For example, 110020 and
            ' 110030 share the goods permit report, and any code other than the four listed leaves
            ' poTargetReport unset.
            If GCTRANSCODE = "110010" Then
                Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100FOWorkingPermitReport.rpt"
                poTargetReport = reportDocument
            ElseIf GCTRANSCODE = "110020" Or GCTRANSCODE = "110030" Then
                Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100FOGoodsPermitReport.rpt"
                poTargetReport = reportDocument
            ElseIf GCTRANSCODE = "110040" Then
                Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                reportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\BPR00100OvertimeRequestReport.rpt"
                poTargetReport = reportDocument
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs every check instead of stopping at the first. Each failure adds a message, but focus
    ''' moves only while no error has yet been recorded. For example, with no property and no From
    ''' date there are two messages (PS001, PS002) and focus lands on cmbProperty.
    ''' </summary>
    Private Sub btnPrint_R_Prepare(ByRef plCancel As Boolean, poErrorList As R_Common.R_Exception) Handles btnPrint.R_Prepare

        Dim loEx As New R_Exception

        Try
            If cmbProperty.SelectedIndex = -1 Then
                If Not loEx.Haserror Then
                    cmbProperty.Focus()
                End If

                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))

            End If

            ' Each date is checked for being unset. The range check runs once, when both dates
            ' are set.
            If dtpFrom.Value = Nothing Then
                If Not loEx.Haserror Then
                    dtpFrom.Focus()
                End If

                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
            ElseIf dtpTo.Value <> Nothing Then
                ' The range check is strict: equal From and To dates pass, and only a From later
                ' than To adds PS004.
                If dtpFrom.Value > dtpTo.Value Then
                    If Not loEx.Haserror Then
                        dtpFrom.Focus()
                    End If

                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004"))
                End If
            End If

            If dtpTo.Value = Nothing Then
                If Not loEx.Haserror Then
                    dtpTo.Focus()
                End If

                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
            End If

            ' The remaining checks apply only to the Detail and selected-eForm reports. The
            ' Summary report is checked only for property and dates.
            If rbDetailReport.IsChecked = True Then
                ' An eForm type is required only when the all-eForm option is unchecked.
                If cbAlleForm.Checked = False And cmbeFormType.SelectedIndex = -1 Then
                    If Not loEx.Haserror Then
                        cmbeFormType.Focus()
                    End If

                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005"))
                End If

                ' Unit and tenant text are required only when their matching option is chosen.
                ' Whitespace-only text counts as empty.
                If rbUnit.IsChecked = True And String.IsNullOrWhiteSpace(txtUnit.Text) Then
                    If Not loEx.Haserror Then
                        txtUnit.Focus()
                    End If

                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006"))
                End If
                If rbTenant.IsChecked = True And String.IsNullOrWhiteSpace(txtTenant.Text) Then
                    If Not loEx.Haserror Then
                        txtTenant.Focus()
                    End If

                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS017"))
                End If

                If cbAllTrxStatus.Checked = False Then
                    ' When all-status is unchecked, at least one of the seven statuses must be
                    ' ticked. This check adds PS007 without moving focus.
                    If cbDraft.Checked = False And cbOpen.Checked = False And cbInprogress.Checked = False And cbApproved.Checked = False And cbClosed.Checked = False And cbRejected.Checked = False And cbCancelled.Checked = False Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS007"))
                    End If
                End If
            ElseIf rbSelectedeForm.IsChecked = True Then
                If String.IsNullOrWhiteSpace(txtSelectedeForm.Text) Then
                    If Not loEx.Haserror Then
                        txtSelectedeForm.Focus()
                    End If

                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009"))
                End If
            End If

            ' On any validation error the label building below is skipped, and control jumps to
            ' the error handling after the Try.
            If loEx.Haserror Then
                Exit Try
            End If

            ' Builds a comma-separated status label from localized messages. Ticking all seven
            ' boxes gives the same "all" label as the all-status option. Ticking Draft and Open
            ' builds "Draft, Open, ", which is then trimmed to "Draft, Open".
            GCTRXSTATUS = ""
            If cbAllTrxStatus.Checked = True Then
                GCTRXSTATUS = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_AllTransactionStatus")
            ElseIf cbDraft.Checked = True And cbOpen.Checked = True And cbInprogress.Checked = True And cbApproved.Checked = True And cbClosed.Checked = True And cbRejected.Checked = True And cbCancelled.Checked = True Then
                GCTRXSTATUS = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_AllTransactionStatus")
            Else
                If cbDraft.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Draft") & ", "
                End If
                If cbOpen.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Open") & ", "
                End If
                If cbInprogress.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Inprogress") & ", "
                End If
                If cbApproved.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Approved") & ", "
                End If
                If cbClosed.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Closed") & ", "
                End If
                If cbRejected.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Rejected") & ", "
                End If
                If cbCancelled.Checked = True Then
                    GCTRXSTATUS = GCTRXSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Cancelled") & ", "
                End If

                If Not String.IsNullOrWhiteSpace(GCTRXSTATUS) Then
                    ' Removes the trailing comma and space, which are two characters. If nothing
                    ' was ticked, the label stays "", which the Summary and selected-eForm reports
                    ' allow.
                    GCTRXSTATUS = Strings.Left(GCTRXSTATUS, GCTRXSTATUS.Length - 2)
                End If
            End If

            ' Uses the same label pattern for the three real-status boxes. No check above requires
            ' any of them, so the label can end up empty.
            GCREALSTATUS = ""
            If cbAllRealStatus.Checked = True Then
                GCREALSTATUS = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_AllRealStatus")
            ElseIf cbNew.Checked = True And cbOngoing.Checked = True And cbCompleted.Checked = True Then
                GCREALSTATUS = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_AllRealStatus")
            Else
                If cbNew.Checked = True Then
                    GCREALSTATUS = GCREALSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_New") & ", "
                End If
                If cbOngoing.Checked = True Then
                    GCREALSTATUS = GCREALSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Ongoing") & ", "
                End If
                If cbCompleted.Checked = True Then
                    GCREALSTATUS = GCREALSTATUS & R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Completed") & ", "
                End If

                If Not String.IsNullOrWhiteSpace(GCREALSTATUS) Then
                    GCREALSTATUS = Strings.Left(GCREALSTATUS, GCREALSTATUS.Length - 2)
                End If
            End If

            ' The eForm label is either the localized "all" text or the visible text of the combo,
            ' not its value.
            GCEFORMTYPE = ""
            If cbAlleForm.Checked = True Then
                GCEFORMTYPE = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_AlleForm")
            Else
                GCEFORMTYPE = cmbeFormType.Text
            End If

            ' The unit label comes from the cmbUnit text unless the all-unit option is checked.
            GCUNIT = ""
            If cbAllUnit.Checked = True Then
                GCUNIT = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_AllUnit")
            Else
                GCUNIT = cmbUnit.Text
            End If

        Catch ex As Exception
            ' Unexpected exceptions are collected with the validation errors so they surface
            ' through the same path.
            loEx.Add(ex)
        End Try
        ' Any collected error is raised to the caller, and plCancel is set to true.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If


    End Sub


End Class
