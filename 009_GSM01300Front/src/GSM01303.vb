' Drives a report-options form that loads GL account types, takes a starting and ending account
' from a lookup form or from typed codes checked against a service, and feeds a Crystal report its
' data, layout file, captions and parameters. The chosen account type in VAR_CGLACCOUNT_TP is the
' shared state: init sets it from the caller's parameter or the combo, the combo handler updates
' it, and both lookups, both code checks and the report query read it when they run. The report
' button raises its instantiate, data, language, parameter and subreport events, and the data,
' layout and parameter handlers read the current radio and checkbox state. Each service call opens
' its own client and closes it in a Finally block, and service faults are gathered into an
' R_Exception before being shown or rethrown.
Imports R_FrontEnd
Imports R_Common
Imports GSM01300FrontResources
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports Telerik.WinControls.UI
Imports System.Threading
Imports Telerik.WinControls

Public Class GSM01303
    ''' <summary>
    ''' Account type code sent as the type filter to both lookup forms, both code checks and the
    ''' report query.
    ''' </summary>
    Dim VAR_CGLACCOUNT_TP As String
    Dim VAR_CGLACCOUNT_TP_DESC As String
    ''' <summary>
    ''' Two-letter ISO language of the current culture, such as "en" for an English culture; sent as
    ''' cLangId or _cForeignLanguage so descriptions come back in that language.
    ''' </summary>
    Dim VAR_LANG_ID As String = R_FrontEnd.R_GlobalVar.CultureFormat.TwoLetterISOLanguageName
    Dim VAR_SCGLACCOUNT_NO As String
    Dim VAR_SCGLACCOUNT_NAME As String
    Dim VAR_ECGLACCOUNT_NO As String
    Dim VAR_ECGLACCOUNT_NAME As String
    Dim VAR_LPRINT_BSACC As Boolean
    Dim VAR_LPRINT_ISACC As Boolean
    Dim VAR_USER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Dim VAR_COMP_ID As String = R_FrontEnd.R_GlobalVar.CompId

    Private Const cService As String = "GSM01300Service/GSM01300Service/GSM01300Service.svc"
    ''' <summary>
    ''' Streaming endpoint used for the account type list and the report rows.
    ''' </summary>
    Private Const cStreamingService As String = "GSM01300Service/GSM01300StreamingService/GSM01300StreamingService.svc"
    ''' <summary>
    ''' Plain request/reply endpoint used to check typed account codes.
    ''' </summary>
    Private Const cServicePub As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_Service.svc"

    ''' <summary>
    ''' Fills the account type combo through bsAccountType. The language is passed through the
    ''' streaming context instead of as an argument, so it has to be set before getCoaType is
    ''' called. The reply is a stream of byte chunks that R_CombineData turns back into DTOs, and
    ''' the loop stops at the first Nothing entry, so anything after a null is not listed.
    ''' </summary>
    Private Sub getCmbAccountType()
        Dim lServiceClient As GSM01300StreamingServiceRef.GSM01300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.eStreaming, cStreamingService)
        Dim oReturnAccountType As New List(Of GSM01300ServiceRef.GSM01300DTO)
        Dim lException As New R_Exception
        Dim lMessageResult As System.ServiceModel.Channels.Message
        Try
            R_Common.R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)
            lMessageResult = lServiceClient.getCoaType()
            Dim lEnumerable As IEnumerable(Of Byte()) = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(lMessageResult)
            Dim loResults As List(Of GSM01300BackCommon.GSM01300StreamingDto) = R_Common.R_Utility.R_CombineData(Of GSM01300BackCommon.GSM01300StreamingDto)(lEnumerable)
            For Each dto As GSM01300BackCommon.GSM01300StreamingDto In loResults
                If Not dto Is Nothing Then
                    ' Type codes are trimmed, so a code with trailing spaces becomes the combo's
                    ' SelectedValue without them and matches what the lookups and the report are
                    ' given.
                    oReturnAccountType.Add(New GSM01300ServiceRef.GSM01300DTO With {._cGlAccountTp = dto.cGlAccountTp.Trim(), ._cGlAccountTpDesc = dto.cGlAccountTpDesc})
                Else
                    Exit For
                End If
            Next
            ' Binding here is what lets init read SelectedValue right after this call returns.
            bsAccountType.DataSource = (oReturnAccountType)
            ' If an error is thrown before this line, the Finally block still closes the channel
            ' because its state is not yet Closed.
            lServiceClient.Close()
        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            ' A service fault carries its own list of exceptions; copying them keeps each message
            ' separate in the display.
            lException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            lException.Add(ex)
        Catch ex As Exception
            lException.Add(ex)
        Finally
            If lServiceClient IsNot Nothing Then
                If lServiceClient.State <> ServiceModel.CommunicationState.Closed Then
                    lServiceClient.Close()
                End If
                lServiceClient = Nothing
            End If
        End Try
        ' Errors are shown rather than rethrown, so init goes on with an empty combo.
        If lException.Haserror Then
            Me.R_DisplayException(lException)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the master opens the form and sets the defaults: sort by account number with all
    ''' four print options on. When the caller passes a parameter, the account type is fixed: the
    ''' combo is disabled and only its text is set, and because the change handler checks Enabled it
    ''' cannot overwrite VAR_CGLACCOUNT_TP. The parameter is read late-bound, so it must expose
    ''' _cGlAccountTp and _cGlAccountTpDesc.
    ''' </summary>
    Private Sub GSM01303_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        R_CrystalOptionButton1.R_ReportTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnTranslateLookUp")
        R_CrystalOptionButton1.R_NoDataMessage = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS010")
        lookStartingAccount.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnStartAccountLookUp")
        lookEndingAccount.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnStartAccountLookUp")

        rdAccountNumber.IsChecked = True
        chkBalanceSheet.Checked = True
        chkIncomeStatement.Checked = True
        chkPrintByProperty.Checked = True
        chkPrintPropertyAssignment.Checked = True
        If poParameter IsNot Nothing Then
            cmbAccountType.Enabled = False
            VAR_CGLACCOUNT_TP = poParameter._cGlAccountTp
            cmbAccountType.Text = poParameter._cGlAccountTpDesc
        Else
            getCmbAccountType()
            ' The type is read just after binding and again whenever the selection changes. The
            ' lookups, the code checks and the report all use this value.
            VAR_CGLACCOUNT_TP = cmbAccountType.SelectedValue
            VAR_CGLACCOUNT_TP_DESC = cmbAccountType.Text
        End If
        txtStartingAccountCode.Focus()
    End Sub

    ''' <summary>
    ''' Hands the lookup framework the form to open and a request flagged "GSL01300". The type
    ''' filter is read when the lookup opens, so the list follows the latest combo selection.
    ''' </summary>
    Private Sub lookStartingAccount_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles lookStartingAccount.R_Before_Open_Form
        Dim loLookUpForm As New RHAPSODY_LookUp.LookUpForm
        Dim loGsl01300Dto As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        With loGsl01300Dto
            ._cLookUpSenderFlag = "GSL01300"
            ._cGlaccountTp = VAR_CGLACCOUNT_TP
            ._cForeignLanguage = VAR_LANG_ID
        End With
        poTargetForm = loLookUpForm
        poParameter = loGsl01300Dto
    End Sub

    ''' <summary>
    ''' Copies the picked account into the starting fields and stores the trimmed code. The
    ''' description is set after the code because the code box's TextChanging handler blanks the
    ''' description on every change. A Nothing return, such as a cancelled lookup, leaves the fields
    ''' untouched.
    ''' </summary>
    Private Sub lookStartingAccount_R_Return_LookUp(ByVal poReturnObject As Object) Handles lookStartingAccount.R_Return_LookUp
        Dim lcException As New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                txtStartingAccountCode.Text = ""
                Dim loResult As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL01300DTO = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL01300DTO)
                txtStartingAccountCode.Text = loResult.cGlaccountNo
                txtStartingAccountDesc.Text = loResult.cGlaccountName
                R_ErrorProvider1.SetError(txtStartingAccountDesc, "")

                VAR_SCGLACCOUNT_NO = txtStartingAccountCode.Text.Trim
            End If
        Catch ex As Exception
            lcException.Add(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks a typed starting code against the service, using the current type and language. A
    ''' Nothing reply means the code was not found for that type: message PS004 is set on the
    ''' description box, the description is cleared and VAR_SCGLACCOUNT_NO is emptied. Any other
    ''' reply is shown as the description. Blank text only clears the error mark. The client is
    ''' created before the Try, so a client is opened and closed even for blank input.
    ''' </summary>
    Private Sub txtStartingAccountCode_LostFocus(sender As Object, e As System.EventArgs) Handles txtStartingAccountCode.LostFocus
        Dim lcReturn As String
        Dim lclookUpGsl01300Dto As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim laClient As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.IRHAPSODY_PUB_Service, RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient)(R_FrontEnd.e_ServiceClientType.eService, cServicePub)
        Dim lcException As New R_Exception
        Try
            If Not String.IsNullOrWhiteSpace(txtStartingAccountCode.Text) Then
                With lclookUpGsl01300Dto
                    ._cGlaccountNo = txtStartingAccountCode.Text
                    ._cForeignLanguage = VAR_LANG_ID
                    ._cGlaccountTp = VAR_CGLACCOUNT_TP
                End With
                lcReturn = laClient.getLookUpCOATableDesc(lclookUpGsl01300Dto)
                If lcReturn Is Nothing Then
                    R_ErrorProvider1.SetError(txtStartingAccountDesc, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS004"))
                    VAR_SCGLACCOUNT_NO = ""
                    txtStartingAccountDesc.Text = ""
                Else
                    R_ErrorProvider1.SetError(txtStartingAccountDesc, "")
                    txtStartingAccountDesc.Text = lcReturn
                End If

            Else
                R_ErrorProvider1.SetError(txtStartingAccountDesc, "")
            End If
        Catch ex As Exception
            lcException.Add(ex)
        Finally
            If laClient IsNot Nothing Then
                If laClient.State <> ServiceModel.CommunicationState.Closed Then
                    laClient.Close()
                End If
                laClient = Nothing
            End If
        End Try
        ' Rethrown only here, after Finally has closed the client.
        lcException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Same request as the starting lookup, so both ends of the range are picked from the same
    ''' account type.
    ''' </summary>
    Private Sub lookEndingAccount_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles lookEndingAccount.R_Before_Open_Form
        Dim loLookUpForm As New RHAPSODY_LookUp.LookUpForm
        Dim loGsl01300Dto As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        With loGsl01300Dto
            ._cLookUpSenderFlag = "GSL01300"
            ._cGlaccountTp = VAR_CGLACCOUNT_TP
            ._cForeignLanguage = VAR_LANG_ID
        End With
        poTargetForm = loLookUpForm
        poParameter = loGsl01300Dto

    End Sub

    ''' <summary>
    ''' Mirrors the starting-account return: the code is written first, then the description, which
    ''' the TextChanging handler would otherwise blank, then the trimmed code is stored in
    ''' VAR_ECGLACCOUNT_NO.
    ''' </summary>
    Private Sub lookEndingAccount_R_Return_LookUp(ByVal poReturnObject As Object) Handles lookEndingAccount.R_Return_LookUp
        Dim lcException As New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                txtEndingAccountCode.Text = ""
                Dim loResult As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL01300DTO = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL01300DTO)
                txtEndingAccountCode.Text = loResult.cGlaccountNo
                txtEndingAccountDesc.Text = loResult.cGlaccountName
                R_ErrorProvider1.SetError(txtEndingAccountDesc, "")

                VAR_ECGLACCOUNT_NO = txtEndingAccountCode.Text.Trim
            End If
        Catch ex As Exception
            lcException.Add(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the starting-code check: a Nothing reply sets PS004 on the ending description,
    ''' clears it and empties VAR_ECGLACCOUNT_NO, and blank text only clears the error.
    ''' </summary>
    Private Sub txtEndingAccountCode_LostFocus(sender As Object, e As System.EventArgs) Handles txtEndingAccountCode.LostFocus
        Dim lcReturn As String
        Dim lclookUpGsl01300Dto As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim laClient As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.IRHAPSODY_PUB_Service, RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient)(R_FrontEnd.e_ServiceClientType.eService, cServicePub)
        Dim lcException As New R_Exception
        Try
            If Not String.IsNullOrWhiteSpace(txtEndingAccountCode.Text) Then
                With lclookUpGsl01300Dto
                    ._cGlaccountNo = txtEndingAccountCode.Text
                    ._cForeignLanguage = VAR_LANG_ID
                    ._cGlaccountTp = VAR_CGLACCOUNT_TP
                End With
                lcReturn = laClient.getLookUpCOATableDesc(lclookUpGsl01300Dto)
                If lcReturn Is Nothing Then
                    R_ErrorProvider1.SetError(txtEndingAccountDesc, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS004"))
                    VAR_ECGLACCOUNT_NO = ""
                    txtEndingAccountDesc.Text = ""
                Else
                    R_ErrorProvider1.SetError(txtEndingAccountDesc, "")
                    txtEndingAccountDesc.Text = lcReturn
                End If
            Else
                R_ErrorProvider1.SetError(txtEndingAccountDesc, "")
            End If
        Catch ex As Exception
            lcException.Add(ex)
        Finally
            If laClient IsNot Nothing Then
                If laClient.State <> ServiceModel.CommunicationState.Closed Then
                    laClient.Close()
                End If
                laClient = Nothing
            End If
        End Try
        lcException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fetches the report rows. Every filter travels in the streaming context as one keyed
    ''' dictionary, and the flags are sent as 1 or 0. For example, with balance sheet checked,
    ''' income statement unchecked and sort by name chosen, the dictionary holds lCGlAccountBS=1,
    ''' lCGlAccountIS=0 and nSortBy=2. The account range is taken from the text boxes as typed, not
    ''' from the stored VAR_ fields.
    ''' </summary>
    Private Sub R_CrystalOptionButton1_R_GetData(ByRef poData As Object) Handles R_CrystalOptionButton1.R_GetData
        Dim lServiceClient As GSM01300StreamingServiceRef.GSM01300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.eStreaming, cStreamingService)

        Dim loReportData As New List(Of GSM01300BackCommon.GSM01300ReportDTO)
        Dim loReportDetail As List(Of GSM01300BackCommon.GSM01300ReportDTO)
        Dim loException As New R_Exception
        Dim lMessageResult As System.ServiceModel.Channels.Message = Nothing

        Try
            Dim loParameterValue As New Dictionary(Of String, Object)
            With loParameterValue
                .Add("cGlAccountTp", VAR_CGLACCOUNT_TP)
                .Add("cFrAcno", txtStartingAccountCode.Text)
                .Add("cToAcno", txtEndingAccountCode.Text)
                .Add("lCGlAccountBS", IIf(chkBalanceSheet.Checked = True, 1, 0))
                .Add("lCGlAccountIS", IIf(chkIncomeStatement.Checked = True, 1, 0))
                .Add("nSortBy", IIf(rdAccountNumber.IsChecked = True, 1, 2))
                .Add("lPrtAsgn", IIf(chkPrintPropertyAssignment.Checked = True, 1, 0))
                .Add("lPrtByprop", IIf(chkPrintByProperty.Checked = True, 1, 0))
                .Add("cLangId", VAR_LANG_ID)

            End With
            R_Common.R_Utility.R_SetStreamingContext(loParameterValue)

            lMessageResult = lServiceClient.getReport()

            Dim lEnumerable As IEnumerable(Of Byte()) = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(lMessageResult)
            loReportDetail = R_Common.R_Utility.R_CombineData(Of GSM01300BackCommon.GSM01300ReportDTO)(lEnumerable)
            ' Stops at the first Nothing row, so rows after a null are not passed to the report.
            For Each dto As GSM01300BackCommon.GSM01300ReportDTO In loReportDetail
                If Not dto Is Nothing Then
                    loReportData.Add(dto)
                Else
                    Exit For
                End If
            Next
            ' poData is set only on success; when the call fails, the collected errors are thrown
            ' after the client is closed.
            poData = loReportData

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If lServiceClient IsNot Nothing Then
                If lServiceClient.State <> ServiceModel.CommunicationState.Closed Then
                    lServiceClient.Close()
                End If
                lServiceClient = Nothing
            End If
        End Try
        If loException.Haserror Then
            loException.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Picks the layout that matches the sort radio, for example the report folder plus
    ''' "\GSM01300SortByName.rpt" when sort by name is chosen. The same radio sets nSortBy in the
    ''' data request, so the rows and the layout agree.
    ''' </summary>
    Private Sub R_CrystalOptionButton1_R_InstantiateReport(ByRef poTargetReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles R_CrystalOptionButton1.R_InstantiateReport
        Dim loReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        If rdAccountNumber.IsChecked = True Then
            loReport.FileName = ClientHelper.U_GlobalVar.DTO.cReportFilePath + "\GSM01300SortByNo.rpt"
        ElseIf rdAccountName.IsChecked = True Then
            loReport.FileName = ClientHelper.U_GlobalVar.DTO.cReportFilePath + "\GSM01300SortByName.rpt"
        End If
        poTargetReport = loReport
    End Sub

    ''' <summary>
    ''' Supplies one row of column captions from the resources in the current culture, for the
    ''' report to use as headings.
    ''' </summary>
    Private Sub R_CrystalOptionButton1_R_SetLanguageData(ByRef poLanguageData As Object) Handles R_CrystalOptionButton1.R_SetLanguageData
        Dim loLanguageData As New List(Of ReportHeaderDTO)
        loLanguageData.Add(New ReportHeaderDTO With
                           {._CGLACCOUNT_NO = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_CGLACCOUNT_NO"),
                            ._CGLACCOUNT_NAME = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_CGLACCOUNT_NAME"),
                            ._CGLACCOUNT_TP = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_CGLACCOUNT_TP")
                            })

        poLanguageData = loLanguageData
    End Sub

    Private Sub R_CrystalOptionButton1_R_SetParameter(ByRef poReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles R_CrystalOptionButton1.R_SetParameter
        ' These flags are passed as the strings "1" and "0", while the data request sends the same
        ' checkboxes as integers.
        poReport.SetParameterValue("@pPrintAsgn", IIf(chkPrintPropertyAssignment.Checked, "1", "0"))
        poReport.SetParameterValue("@pPrintByProp", IIf(chkPrintByProperty.Checked, "1", "0"))
        poReport.SetParameterValue("@pProperty", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_property"))
    End Sub

    ''' <summary>
    ''' Only the subreport named "HR_A4_P.rpt" gets header values. The "Pm-@" values are set on the
    ''' main report without a subreport name, while the date and time values are set on that
    ''' subreport by name. Both date and time receive DateTime.Now, together with the culture's
    ''' short date and short time patterns for formatting. The logo path is the application folder,
    ''' then "\Image\", then the configured logo file.
    ''' </summary>
    Private Sub R_CrystalOptionButton1_R_SetSubReportParameter(ByRef poMainReport As CrystalDecisions.CrystalReports.Engine.ReportDocument, pcSubReportName As String) Handles R_CrystalOptionButton1.R_SetSubReportParameter
        Select Case pcSubReportName
            Case "HR_A4_P.rpt"
                poMainReport.SetParameterValue("Pm-@COMPANY", ClientHelper.U_GlobalVar.CompanyName)
                poMainReport.SetParameterValue("Pm-@PRINTEDBY", VAR_USER_ID)
                poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnPrintLookUp"))
                poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@DATEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath + "\Image\" + ClientHelper.U_GlobalVar.DTO.cCompanyLogoFilePath)
                poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@TIMEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortTimePattern, pcSubReportName)
        End Select
    End Sub


    Private Sub txtEndingAccountCode_TextChanging(sender As Object, e As TextChangingEventArgs) Handles txtEndingAccountCode.TextChanging
        ' Blanks the description on any edit so it does not stay next to a changed code; the
        ' lookup return or the LostFocus check fills it again.
        txtEndingAccountDesc.Text = ""
    End Sub

    Private Sub txtStartingAccountCode_TextChanging(sender As Object, e As TextChangingEventArgs) Handles txtStartingAccountCode.TextChanging
        txtStartingAccountDesc.Text = ""
    End Sub

    Private Sub cmbAccountType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbAccountType.SelectedIndexChanged
        ' Only an enabled combo updates the type, so a type fixed by the master's parameter stays
        ' as it was set.
        If cmbAccountType.Enabled Then
            VAR_CGLACCOUNT_TP = cmbAccountType.SelectedValue
            VAR_CGLACCOUNT_TP_DESC = cmbAccountType.Text
        End If
    End Sub

End Class
