' This partial form class runs the filter screen of a report and fetches its data. On init it
' loads the property dropdown, sets both dates to today, selects summary mode and sets the lookup
' and print titles from resources. Choosing a property reloads the e-form type and unit dropdowns
' for that property. The three report-mode radio buttons switch the detail panel, the e-form
' lookup and the email button on or off. On print, the filter values go into the streaming
' context, getReport is called, date fields are formatted for display and the list is handed to
' the print button; each service call opens its own proxy and closes it in a Finally block.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Windows.Forms
Imports BIMASAKTI_LookUp
Imports Telerik.WinControls.UI
Imports BPR00100Common
Imports BPR00100FrontResources
Imports R_Common
Imports R_FrontEnd

Imports BPR00100Front.BPR00100ServiceRef
Imports BPR00100Front.BPR00100StreamingServiceRef

Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    'tambahan

    Private Sub BPR00100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        ' Errors are collected here and rethrown after the Try, so any failure during init
        ' surfaces as a single exception.
        Dim loEx As New R_Exception

        Try

            'set method for dropdown property
            GetCmbProperty()
            'set dtp to today
            dtpFrom.Value = Date.Today
            dtpTo.Value = Date.Today

            ' Summary mode is the starting state, so the detail filters are switched off and reset
            ' to match it.
            rbSummaryReport.IsChecked = True
            DetailReportEnabled(False)

            ProgressBar1.Visible = False

            'set report title
            btnPrint.R_ReportTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnPrintTitle", Nothing, "")
            ' The three lookup buttons get localized titles from the same resource class as the
            ' print title.
            btnlSelectedeForm.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_eFormlookup", Nothing, "")
            btnlSelectedTenant.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_TenantLookup", Nothing, "")
            btnlSelectedUnit.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_UnitLookup", Nothing, "")

        Catch ex As Exception
            loEx.Add(ex)

        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Enables or disables the detail panel and sets all four "All" checkboxes to the same flag.
    ''' Both combos are deselected whatever the flag is. For example, True gives an enabled panel,
    ''' all four "All" boxes checked and both combos empty.
    ''' </summary>
    Private Sub DetailReportEnabled(llPar As Boolean)
        Me.pnlDetail.Enabled = llPar
        Me.cbAlleForm.Checked = llPar
        Me.cbAllUnit.Checked = llPar
        Me.cmbeFormType.SelectedIndex = -1
        Me.cmbUnit.SelectedIndex = -1
        Me.cbAllTrxStatus.Checked = llPar
        Me.cbAllRealStatus.Checked = llPar

    End Sub
    ''' <summary>
    ''' Keeps the "All transaction status" box in step with the seven individual boxes: it is
    ''' checked only when all seven are checked, and one unchecked box clears it.
    ''' </summary>
    Private Sub TrxStatAll()
        If Me.cbDraft.Checked = True And Me.cbOpen.Checked = True And Me.cbInprogress.Checked = True And
            Me.cbApproved.Checked = True And Me.cbClosed.Checked = True And Me.cbRejected.Checked = True And Me.cbCancelled.Checked = True Then

            Me.cbAllTrxStatus.Checked = True
        Else
            Me.cbAllTrxStatus.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same rule for realization status: "All" is checked only when New, Ongoing and Completed are
    ''' all checked.
    ''' </summary>
    Private Sub RealStatAll()
        If Me.cbNew.Checked = True And Me.cbOngoing.Checked = True And Me.cbCompleted.Checked = True Then
            Me.cbAllRealStatus.Checked = True
        Else
            Me.cbAllRealStatus.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the property list for the current company and user into bsCmbProperty.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim lcRtn As System.ServiceModel.Channels.Message
        Dim loEx As New R_Exception
        Dim loTempResult As New List(Of ComboBoxDTO)
        Dim loData As New List(Of ComboBoxDTO)

        Dim Proxy As BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPR00100StreamingService, BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)

        Try


            Dim loPar As New Dictionary(Of String, Object)
            loPar("CCOMPANY_ID") = Me.VAR_CCOMP_ID
            loPar("CUSER_ID") = Me.VAR_CUSER_ID

            ' The service operation takes no arguments, so company and user ids must be placed in
            ' the streaming context before the proxy call.
            R_Utility.R_SetStreamingContext(loPar)

            lcRtn = Proxy.GetCmbProperty()

            ' The reply message is read as byte chunks, and R_CombineData rebuilds the ComboBoxDTO
            ' list from them.
            Dim lcRecords As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcRtn)
            loTempResult = R_Utility.R_CombineData(Of ComboBoxDTO)(lcRecords)

            ' Copying stops at the first Nothing entry; any records after it are dropped.
            For Each lcResult As ComboBoxDTO In loTempResult
                If lcResult IsNot Nothing Then
                    loData.Add(lcResult)
                Else
                    Exit For
                End If
            Next

            ' Replacing the DataSource swaps the whole list rather than merging into the old one.
            Me.bsCmbProperty.DataSource = loData

        Catch ex As Exception
            loEx.Add(ex)

        Finally

            ' Runs on success and on failure, closing the proxy unless it is already closed.
            If Proxy IsNot Nothing Then
                If Proxy.State <> ServiceModel.CommunicationState.Closed Then
                    Proxy.Close()
                End If
                Proxy = Nothing
            End If

        End Try

        ' Errors are thrown only after the Finally block, so the proxy is closed before the
        ' exception propagates.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Loads the e-form types of the given property into bsCmbeFormType, using the same streaming
    ''' pattern as GetCmbProperty with only the property id in the context.
    ''' </summary>
    Private Sub GetCmbEFormType(lcPar As String)
        Dim lcRtn As System.ServiceModel.Channels.Message
        Dim loEx As New R_Exception
        Dim loTempResult As New List(Of ComboBoxDTO)
        Dim loData As New List(Of ComboBoxDTO)

        Dim Proxy As BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPR00100StreamingService, BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)

        Try

            Dim loPar As New Dictionary(Of String, Object)
            loPar("CPROPERTY_ID") = lcPar

            R_Utility.R_SetStreamingContext(loPar)

            lcRtn = Proxy.GetCmbEFormType()

            Dim lcRecords As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcRtn)

            loTempResult = R_Utility.R_CombineData(Of ComboBoxDTO)(lcRecords)
            For Each lcResult As ComboBoxDTO In loTempResult
                If lcResult IsNot Nothing Then
                    loData.Add(lcResult)
                Else
                    Exit For
                End If
            Next

            ' Leaving the list empty when the service returns nothing still clears the previous
            ' property's types.
            Me.bsCmbeFormType.DataSource = loData

        Catch ex As Exception
            loEx.Add(ex)

        Finally

            If Proxy IsNot Nothing Then
                If Proxy.State <> ServiceModel.CommunicationState.Closed Then
                    Proxy.Close()
                End If
                Proxy = Nothing
            End If

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub
    ''' <summary>
    ''' Loads the unit types of the given property into bsCmbUnit, following the same streaming
    ''' pattern.
    ''' </summary>
    Private Sub GetCmbUnitType(lcPar As String)
        Dim lcRtn As System.ServiceModel.Channels.Message
        Dim loEx As New R_Exception
        Dim loTempResult As New List(Of ComboBoxDTO)
        Dim loData As New List(Of ComboBoxDTO)
        Dim Proxy As BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPR00100StreamingService, BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)

        Try


            Dim loPar As New Dictionary(Of String, Object)
            loPar("CPROPERTY_ID") = lcPar

            R_Utility.R_SetStreamingContext(loPar)

            lcRtn = Proxy.GetCmbUnitType()

            Dim lcRecords As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcRtn)
            loTempResult = R_Utility.R_CombineData(Of ComboBoxDTO)(lcRecords)

            For Each lcResult As ComboBoxDTO In loTempResult
                If lcResult IsNot Nothing Then
                    loData.Add(lcResult)
                Else
                    Exit For
                End If
            Next

            Me.bsCmbUnit.DataSource = loData

        Catch ex As Exception
            loEx.Add(ex)

        Finally

            If Proxy IsNot Nothing Then
                If Proxy.State <> ServiceModel.CommunicationState.Closed Then
                    Proxy.Close()
                End If
                Proxy = Nothing
            End If

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If



    End Sub
    ''' <summary>
    ''' Calls the regular, non-streaming service with a DTO in and a DTO out. Errors are shown to
    ''' the user instead of thrown, so the caller receives lcResult and must handle a result that
    ''' was never set when the call failed.
    ''' </summary>
    Private Function getEmailIdAndFormat(poParam As BPR00100DTO) As BPR00100DTO
        Dim lcResult As BPR00100DTO
        Dim loEx As New R_Exception
        Dim loTempResult As New List(Of BPR00100DTO)
        Dim Proxy As BPR00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPR00100Service, BPR00100ServiceClient)(e_ServiceClientType.RegularService, cService)

        Try

            lcResult = Proxy.getEmailIdAndFormat(poParam)

            ' After this close the Finally block sees the Closed state and does not close again.
            Proxy.Close()

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally

            If Proxy IsNot Nothing Then
                If Proxy.State <> ServiceModel.CommunicationState.Closed Then
                    Proxy.Close()
                End If
                Proxy = Nothing
            End If
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

        Return lcResult
    End Function

    ''' <summary>
    ''' ToggleStateChanged fires on both check and uncheck, so each mode handler acts only when its
    ''' own button becomes checked.
    ''' </summary>
    Private Sub rbSummaryReport_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbSummaryReport.ToggleStateChanged

        If Me.rbSummaryReport.IsChecked = True Then


            '1. default pnlDetail disable
            DetailReportEnabled(False)

            '2. default text box form kosong
            Me.txtSelectedeForm.Text = ""

            '3. btnlook selectedeform disable
            Me.btnlSelectedeForm.Enabled = False

            '4. btn email disable
            Me.btnEmail.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Detail mode turns on the detail panel, which also checks all "All" boxes, while the e-form
    ''' lookup and email stay off.
    ''' </summary>
    Private Sub rbDetailReport_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbDetailReport.ToggleStateChanged
        If Me.rbDetailReport.IsChecked = True Then


            '1. pnlDetail enabled
            DetailReportEnabled(True)

            '2. default text box form kosong
            Me.txtSelectedeForm.Text = ""

            '3. btnlook selectedeform disable
            Me.btnlSelectedeForm.Enabled = False

            '4. btn email disable
            Me.btnEmail.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selected e-form mode is the only mode that enables the e-form lookup and the email button;
    ''' the detail filters are switched off.
    ''' </summary>
    Private Sub rbSelectedeForm_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbSelectedeForm.ToggleStateChanged
        If Me.rbSelectedeForm.IsChecked = True Then

            '1. pnlDetail disable
            DetailReportEnabled(False)

            '2. default text box form kosong
            Me.txtSelectedeForm.Text = ""

            '3. btnlook selectedeform enabled
            Me.btnlSelectedeForm.Enabled = True

            '4. btn email enabled
            Me.btnEmail.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A new property invalidates the chosen e-form, unit and tenant, so their text boxes are
    ''' cleared first.
    ''' </summary>
    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged

        Dim loEx As New R_Exception

        Try
            'all value is cleared when selecting new property
            Me.txtSelectedeForm.Text = ""
            Me.txtUnit.Text = ""
            Me.txtTenant.Text = ""

            ' SelectedIndex -1 means no property, so the dependent lists are emptied instead of
            ' queried.
            If Me.cmbProperty.SelectedIndex = -1 Then
                bsCmbUnit.Clear()
                bsCmbeFormType.Clear()

            Else
                ' An e-form type failure is caught here so the unit type load still runs; a unit
                ' type failure goes to the outer Catch.
                Try
                    Call GetCmbEFormType(Me.cmbProperty.SelectedValue)
                Catch ex As Exception
                    loEx.Add(ex)
                End Try
                Call GetCmbUnitType(Me.cmbProperty.SelectedValue)

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors from both loads are shown together here rather than thrown to the caller.
        R_DisplayException(loEx)

    End Sub

    ''' <summary>
    ''' Supplies the report rows to the print button through poData, driven by the current filter
    ''' controls.
    ''' </summary>
    Private Sub btnPrint_R_GetData(ByRef poData As Object) Handles btnPrint.R_GetData

        Dim Proxy As BPR00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPR00100StreamingService, BPR00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
        Dim lcResult As New List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim lcRtn As System.ServiceModel.Channels.Message = Nothing

        Dim loParam As New BPR00100DTO

        Try
            Dim loPar As New Dictionary(Of String, Object)
            With loPar
                .Item("CPROPERTY_ID") = Me.cmbProperty.SelectedValue
                ' An unset date is sent as an empty string; otherwise it is formatted with the
                ' yyyyMMdd pattern.
                .Item("CPERIOD_FROM") = IIf(Me.dtpFrom.Value <> Nothing, Common.setStringFromDateTime(Me.dtpFrom.Value, DateTimeFormat.yyyyMMdd), "")
                .Item("CPERIOD_TO") = IIf(Me.dtpTo.Value <> Nothing, Common.setStringFromDateTime(Me.dtpTo.Value, DateTimeFormat.yyyyMMdd), "")
                ' Report type code: SR for summary, DR for detail, and ER when neither is checked,
                ' meaning selected e-form mode.
                .Item("CREPORT_TYPE") = IIf(Me.rbSummaryReport.IsChecked, "SR",
                                         IIf(Me.rbDetailReport.IsChecked, "DR",
                                         "ER"))
                .Item("LALL_EFORM") = Me.cbAlleForm.Checked
                ' In selected e-form mode the transaction code comes from GCTRANSCODE (presumably
                ' filled by the e-form lookup); otherwise it comes from the e-form type combo.
                .Item("CTRANSACTION_CODE") = IIf(Me.rbSelectedeForm.IsChecked, Me.GCTRANSCODE, Me.cmbeFormType.SelectedValue)
                .Item("LALL_UNIT") = Me.cbAllUnit.Checked
                ' The unit id and tenant id are sent only when their radio button is checked,
                ' otherwise as empty strings.
                .Item("CUNIT_TYPE") = IIf(Me.rbUnit.IsChecked, Me.GCUNITID, "")
                .Item("CTENANT_ID") = IIf(Me.rbTenant.IsChecked, Me.GCTENANTID, "")
                .Item("LDRAFT") = Me.cbDraft.Checked
                .Item("LOPEN") = Me.cbOpen.Checked
                .Item("LINPROGRESS") = Me.cbInprogress.Checked
                .Item("LAPPROVED") = Me.cbApproved.Checked
                .Item("LCLOSED") = Me.cbClosed.Checked
                .Item("LREJECTED") = Me.cbRejected.Checked
                .Item("LCANCELLED") = Me.cbCancelled.Checked
                .Item("CLANG_ID") = Me.VAR_CLANG_ID
                .Item("CREFERENCE_NO") = Me.VAR_CREFERENCE_NO
                .Item("CUSER_ID") = Me.VAR_CUSER_ID

            End With

            ' getReport takes no arguments, so every filter has to be in the streaming context
            ' before the call.
            R_Utility.R_SetStreamingContext(loPar)
            lcRtn = Proxy.getReport()

            Dim lcRecords As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcRtn)

            Dim llTemp As List(Of BPR00100CommonDTO) = R_Utility.R_CombineData(Of BPR00100CommonDTO)(lcRecords)

            ' Processing stops at the first Nothing record, as in the combo loaders.
            For Each loRecord As BPR00100CommonDTO In llTemp
                If loRecord IsNot Nothing Then
                    With loRecord
                        ' Each of the three date strings is converted to display format; blank or
                        ' whitespace values are set to an empty string so the report shows nothing
                        ' for them.
                        If Not String.IsNullOrWhiteSpace(.CREFERENCE_DATE) Then
                            .CREFERENCE_DATE = Common.setDisplayDateTime(.CREFERENCE_DATE)
                        Else
                            .CREFERENCE_DATE = ""
                        End If

                        If Not String.IsNullOrWhiteSpace(.CWORK_SCH_DATE_FROM) Then
                            .CWORK_SCH_DATE_FROM = Common.setDisplayDateTime(.CWORK_SCH_DATE_FROM)
                        Else
                            .CWORK_SCH_DATE_FROM = ""
                        End If

                        If Not String.IsNullOrWhiteSpace(.CWORK_SCH_DATE_TO) Then
                            .CWORK_SCH_DATE_TO = Common.setDisplayDateTime(.CWORK_SCH_DATE_TO)
                        Else
                            .CWORK_SCH_DATE_TO = ""
                        End If

                    End With
                    lcResult.Add(loRecord)
                Else
                    Exit For
                End If
            Next

            ' An empty result adds error PS016 and leaves poData unset, so the print button gets
            ' an error instead of an empty report.
            If lcResult.Count = 0 Or lcResult Is Nothing Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS016", Nothing, ""))
            Else
                poData = lcResult
            End If

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally

            If Proxy IsNot Nothing Then
                If Proxy.State <> ServiceModel.CommunicationState.Closed Then
                    Proxy.Close()
                End If
                Proxy = Nothing
            End If

        End Try

        ' Thrown only after the Finally block has closed the proxy, so the print button receives
        ' any error from the whole fetch.
        loEx.ThrowExceptionIfErrors()
    End Sub

End Class
