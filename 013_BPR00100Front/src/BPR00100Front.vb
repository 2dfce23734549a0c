' Supplies a Crystal report driven by the CLS component with its parameter values, and checks the
' form's filter inputs before printing. The handlers are bound to CLS events through Handles
' clauses. The prepare handler validates the property, date range and selected-form inputs, and
' can cancel the run. The parameter handlers fill heading labels chosen by GCTRANSCODE, plus
' per-sub-report labels and print details chosen by sub-report file name. Localized text comes
' from R_Utility.R_GetMessage with Resources_Dummy_Class, using resource keys equal to the
' parameter names. Each handler gathers exceptions into an R_Exception and hands them to
' ThrowExceptionIfErrors after its Try block.
Imports R_Common
Imports R_FrontEnd
Imports BPR00100Common
Imports BPR00100FrontResources
Imports Telerik.WinControls

Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Picks the main report's heading labels from GCTRANSCODE. "110010" gets the working-permit
    ''' set, "110020" and "110030" share the goods-permit set, and "110040" gets the
    ''' overtime-request set; any other code sets no parameter at all. Each label is looked up under
    ''' a resource key identical to the report parameter name, so a new report parameter needs a
    ''' resource of the same name. P_COMPANYNAME is the only value taken from the session instead of
    ''' resources.
    ''' </summary>
    Private Sub CLS_R_SetParameter(ByRef poReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles CLS.R_SetParameter

        ' Collects a failure from any SetParameterValue call so it is passed on once, after the
        ' Try block, rather than escaping halfway through the list.
        Dim loEx As New R_Exception


        Try
            ' This branch and the goods-permit branch differ only in the title label
            ' (H_eFitOutWorkingPermit versus H_eFitOutGoodsPermit). The remaining keys are the
            ' same in both, so the two lists must be edited together to stay aligned.
            If GCTRANSCODE = "110010" Then
                poReport.SetParameterValue("P_COMPANYNAME", ClientHelper.U_GlobalVar.CompanyName)
                poReport.SetParameterValue("H_eFitOutWorkingPermit", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eFitOutWorkingPermit"))
                poReport.SetParameterValue("H_eReferenceNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eReferenceNo"))
                poReport.SetParameterValue("H_eReferenceDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eReferenceDate"))
                poReport.SetParameterValue("H_eTenant", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eTenant"))
                poReport.SetParameterValue("H_ePICName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ePICName"))
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_UNIT"))
                poReport.SetParameterValue("H_ePhoneNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ePhoneNo"))
                poReport.SetParameterValue("H_eTermandCondition", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eTermandCondition"))
                poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_TO"))
                poReport.SetParameterValue("H_eVendorName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eVendorName"))
                poReport.SetParameterValue("H_eVendorPIC", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eVendorPIC"))
                poReport.SetParameterValue("H_eVendorPhoneNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eVendorPhoneNo"))
                poReport.SetParameterValue("H_eSubmittedBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSubmittedBy"))
                poReport.SetParameterValue("H_eCompanyName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eCompanyName"))
                poReport.SetParameterValue("H_eSubmittedName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSubmittedName"))
                poReport.SetParameterValue("H_eSubmittedDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSubmittedDate"))
                poReport.SetParameterValue("H_eApprovedBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eApprovedBy"))
                poReport.SetParameterValue("H_eFitOutName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eFitOutName"))
                poReport.SetParameterValue("H_eDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eDate"))
                poReport.SetParameterValue("H_eEngineeringName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eEngineeringName"))
                poReport.SetParameterValue("H_eAcknowledgedBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eAcknowledgedBy"))
                poReport.SetParameterValue("H_eSecurityName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSecurityName"))
                poReport.SetParameterValue("H_eGMOfficeName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eGMOfficeName"))
            ElseIf GCTRANSCODE = "110020" Or GCTRANSCODE = "110030" Then
                poReport.SetParameterValue("P_COMPANYNAME", ClientHelper.U_GlobalVar.CompanyName)
                poReport.SetParameterValue("H_eFitOutGoodsPermit", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eFitOutGoodsPermit"))
                poReport.SetParameterValue("H_eReferenceNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eReferenceNo"))
                poReport.SetParameterValue("H_eReferenceDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eReferenceDate"))
                poReport.SetParameterValue("H_eTenant", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eTenant"))
                poReport.SetParameterValue("H_ePICName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ePICName"))
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_UNIT"))
                poReport.SetParameterValue("H_ePhoneNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ePhoneNo"))
                poReport.SetParameterValue("H_eTermandCondition", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eTermandCondition"))
                poReport.SetParameterValue("H_WORKINGSCHEDULEDATE", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_WORKINGSCHEDULEDATE"))
                poReport.SetParameterValue("H_WORKINGSCHEDULETIME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_WORKINGSCHEDULETIME"))
                poReport.SetParameterValue("H_TO", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_TO"))
                poReport.SetParameterValue("H_eVendorName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eVendorName"))
                poReport.SetParameterValue("H_eVendorPIC", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eVendorPIC"))
                poReport.SetParameterValue("H_eVendorPhoneNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eVendorPhoneNo"))
                poReport.SetParameterValue("H_eSubmittedBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSubmittedBy"))
                poReport.SetParameterValue("H_eCompanyName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eCompanyName"))
                poReport.SetParameterValue("H_eSubmittedName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSubmittedName"))
                poReport.SetParameterValue("H_eSubmittedDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSubmittedDate"))
                poReport.SetParameterValue("H_eApprovedBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eApprovedBy"))
                poReport.SetParameterValue("H_eFitOutName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eFitOutName"))
                poReport.SetParameterValue("H_eDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eDate"))
                poReport.SetParameterValue("H_eEngineeringName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eEngineeringName"))
                poReport.SetParameterValue("H_eAcknowledgedBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eAcknowledgedBy"))
                poReport.SetParameterValue("H_eSecurityName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eSecurityName"))
                poReport.SetParameterValue("H_eGMOfficeName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eGMOfficeName"))
            ElseIf GCTRANSCODE = "110040" Then
                ' The overtime request uses a shorter, different set: no tenant, vendor or
                ' signature labels, but zone, period, request-date and H_Please headings.
                poReport.SetParameterValue("P_COMPANYNAME", ClientHelper.U_GlobalVar.CompanyName)
                poReport.SetParameterValue("H_OvertimeRequest", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_OvertimeRequest"))
                poReport.SetParameterValue("H_eReferenceNo", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eReferenceNo"))
                poReport.SetParameterValue("H_eReferenceDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_eReferenceDate"))
                poReport.SetParameterValue("H_UNIT", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_UNIT"))
                poReport.SetParameterValue("H_OvertimeRequestDate", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_OvertimeRequestDate"))
                poReport.SetParameterValue("H_Zone", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_Zone"))
                poReport.SetParameterValue("H_Please", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_Please"))
                poReport.SetParameterValue("H_OvertimePeriod", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_OvertimePeriod"))

            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Runs with the file name of a sub-report, and that name alone decides which parameters are
    ''' filled; a name matched by no Case sets nothing. Two-argument calls set the parameter by name
    ''' on poMainReport. Calls that also pass pcSubReportName target that sub-report's own
    ''' parameter.
    ''' </summary>
    Private Sub CLS_R_SetSubReportParameter(ByRef poMainReport As CrystalDecisions.CrystalReports.Engine.ReportDocument, pcSubReportName As String) _
    Handles CLS.R_SetSubReportParameter

        Dim loEx As New R_Exception


        Try
            Select Case pcSubReportName
                ' Both HR_A4 header files receive identical values: company name, printing user,
                ' the report title from the _BtnPrintTitle resource, program id, logo path and the
                ' current date and time.
                Case "HR_A4_P.rpt"
                    poMainReport.SetParameterValue("Pm-@COMPANY", ClientHelper.U_GlobalVar.CompanyName)
                    poMainReport.SetParameterValue("Pm-@PRINTEDBY", VAR_CUSER_ID)
                    poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnPrintTitle"))
                    poMainReport.SetParameterValue("Pm-@PROGRAMID", R_GlobalVar.PrgId)
                    ' The raw DateTime and the culture's ShortDatePattern string go in separate
                    ' parameters. For a culture whose pattern is dd/MM/yyyy, @DATEPARAM receives
                    ' that literal pattern text, not a formatted date.
                    poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                    poMainReport.SetParameterValue("@DATEPARAM", Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                    ' The path joins the executable's folder, a fixed Image subfolder and the
                    ' company's stored logo path. For an application folder C:\App and a stored
                    ' value logo.png, the parameter becomes C:\App\Image\logo.png.
                    poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath & "\Image\" & ClientHelper.U_GlobalVar.DTO.cCompanyLogoFilePath)
                    ' DateTime.Now is read again here, so @CURRENTTIME can differ slightly from
                    ' the value sent to @CURRENTDATE. @TIMEPARAM carries the culture's
                    ' LongTimePattern text in the same way as the date pattern.
                    poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                    poMainReport.SetParameterValue("@TIMEPARAM", Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.LongTimePattern, pcSubReportName)
                Case "HR_A4_L.rpt"
                    poMainReport.SetParameterValue("Pm-@COMPANY", ClientHelper.U_GlobalVar.CompanyName)
                    poMainReport.SetParameterValue("Pm-@PRINTEDBY", VAR_CUSER_ID)
                    poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnPrintTitle"))
                    poMainReport.SetParameterValue("Pm-@PROGRAMID", R_GlobalVar.PrgId)
                    poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                    poMainReport.SetParameterValue("@DATEPARAM", Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                    poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath & "\Image\" & ClientHelper.U_GlobalVar.DTO.cCompanyLogoFilePath)
                    poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                    poMainReport.SetParameterValue("@TIMEPARAM", Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.LongTimePattern, pcSubReportName)

                ' Column headings for the detail sub-reports are plain resource lookups keyed by
                ' the parameter name. They are set through the two-argument form, without the
                ' sub-report name.
                Case "BPR00100FOWorkingPermitSubReport.rpt"
                    poMainReport.SetParameterValue("H_NO", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_NO"))
                    poMainReport.SetParameterValue("H_WORKINGLIST", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_WORKINGLIST"))

                ' The goods list adds quantity and description headings, and uses H_ITEMLIST where
                ' the working list uses H_WORKINGLIST.
                Case "BPR00100FOGoodsPermitSubReport.rpt"
                    poMainReport.SetParameterValue("H_NO", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_NO"))
                    poMainReport.SetParameterValue("H_ITEMLIST", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ITEMLIST"))
                    poMainReport.SetParameterValue("H_QTY", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_QTY"))
                    poMainReport.SetParameterValue("H_DESC", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_DESC"))
                ' The approval-list headings (description, name, position, assignment date) are
                ' filled whenever this sub-report is named, whatever GCTRANSCODE holds.
                Case "BPR00100APPRLISTSubReport.rpt"
                    poMainReport.SetParameterValue("H_DESCRIPTION", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_DESCRIPTION"))
                    poMainReport.SetParameterValue("H_NAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_NAME"))
                    poMainReport.SetParameterValue("H_POSITION", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_POSITION"))
                    poMainReport.SetParameterValue("H_ASSIGNMENTDATE", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ASSIGNMENTDATE"))


            End Select
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Validates the filter inputs before the report runs. Every failing check adds its own
    ''' message, so all problems are reported together. Focus moves only for the first failure,
    ''' because each Focus call is guarded by Haserror. Example: with no property chosen and both
    ''' dates empty, PS001, PS002 and PS003 are added and focus stays on cmbProperty.
    ''' </summary>
    Private Sub CLS_R_Prepare(ByRef plCancel As Boolean, poErrorList As R_Exception) Handles CLS.R_Prepare
        Dim loEx As New R_Exception

        Try
            ' SelectedIndex -1 means no property is chosen in the combo.
            If cmbProperty.SelectedIndex = -1 Then
                If Not loEx.Haserror Then
                    Me.cmbProperty.Focus()
                End If
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
            End If

            ' An empty From date adds PS002 and skips the order check, since there is nothing to
            ' compare.
            If dtpFrom.Value = Nothing Then
                If Not loEx.Haserror Then
                    Me.dtpFrom.Focus()
                End If
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
            ElseIf dtpTo.Value <> Nothing Then
                If dtpFrom.Value > dtpTo.Value Then
                    If Not loEx.Haserror Then
                        Me.dtpFrom.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004"))
                End If
            End If

            ' Checked separately from the From branch, so an empty To is reported even when From
            ' is also empty.
            If dtpTo.Value = Nothing Then
                If Not loEx.Haserror Then
                    Me.dtpTo.Focus()
                End If
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
            End If

            ' Text is required only when the selected-eForm option is chosen. A value holding only
            ' whitespace counts as empty and adds PS009.
            If rbSelectedeForm.IsChecked Then
                If String.IsNullOrWhiteSpace(txtSelectedeForm.Text) Then
                    If Not loEx.Haserror Then
                        Me.txtSelectedeForm.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009"))
                End If
            End If
            If loEx.Haserror Then Exit Try

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' plCancel is the ByRef flag the caller reads to stop the run when any check failed.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If

    End Sub

    ''' <summary>
    ''' Fixes the output target to the on-screen Crystal viewer, replacing whatever value the caller
    ''' passed in.
    ''' </summary>
    Private Sub CLS_R_SetOutputOption(ByRef peCrystalOutputOption As R_FrontEnd.R_eCrystalOutputOption) Handles CLS.R_SetOutputOption

        peCrystalOutputOption = R_eCrystalOutputOption.CrystalReportViewer

    End Sub
End Class
