' Runs the form's filter controls, lookups, print parameters and eForm email. Each lookup button
' sends the selected property id in a DTO to its lookup form and copies the returned record's keys
' into form-level fields. The checkboxes and radio buttons enable, disable and clear the matching
' filter controls. Emailing runs in a fixed order: btnEmail_Click calls generatePDF, which renders
' the report and stores the PDF path in GCPATH. Then getEmailIdAndFormat returns a DTO with the
' message fields, and sendEmail attaches that PDF and passes everything to the email engine. The
' eForm lookup must have filled VAR_CREFERENCE_NO, GCTRANSCODE and GCTENANTIDSELECTEDEFORM first,
' because the email request is built from them.
Imports System.IO
Imports BPR00100Common
Imports BPR00100Front.BPR00100ServiceRef
Imports BPR00100FrontResources
Imports ClientHelper
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI

Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase


#Region "Initial Local Variable For Lookup"

    ''' <summary>
    ''' The print button raises this once per sub-report, and the sub-report file name picks which
    ''' parameters are filled; any other name gets none. Calls with the extra pcSubReportName
    ''' argument set a parameter inside that sub-report, while two-argument calls set the main
    ''' report's "Pm-@" parameters.
    ''' </summary>
    Private Sub btnPrint_R_SetSubReportParameter(ByRef poMainReport As CrystalDecisions.CrystalReports.Engine.ReportDocument, pcSubReportName As String) Handles btnPrint.R_SetSubReportParameter
        Select Case pcSubReportName
            ' The portrait and landscape header sub-reports get the same set of values. These are
            ' company, user, localized title, program id, logo path, and the current date and
            ' time. The date and time come with the current culture's short-date and long-time
            ' patterns as format strings.
            Case "HR_A4_P.rpt"
                poMainReport.SetParameterValue("Pm-@COMPANY", U_GlobalVar.CompanyName)
                poMainReport.SetParameterValue("Pm-@PRINTEDBY", VAR_CUSER_ID)
                poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnPrintTitle"))
                poMainReport.SetParameterValue("Pm-@PROGRAMID", R_FrontEnd.R_GlobalVar.PrgId)
                poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@DATEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                ' The logo path is the application folder, then "\Image\", then the company's logo
                ' file name, so a logo named "logo.png" is read from the Image subfolder beside
                ' the executable.
                poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath & "\Image\" & U_GlobalVar.DTO.cCompanyLogoFilePath)
                poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@TIMEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.LongTimePattern, pcSubReportName)
            Case "HR_A4_L.rpt"
                poMainReport.SetParameterValue("Pm-@COMPANY", U_GlobalVar.CompanyName)
                poMainReport.SetParameterValue("Pm-@PRINTEDBY", VAR_CUSER_ID)
                poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_BtnPrintTitle"))
                poMainReport.SetParameterValue("Pm-@PROGRAMID", R_FrontEnd.R_GlobalVar.PrgId)
                poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@DATEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath & "\Image\" & U_GlobalVar.DTO.cCompanyLogoFilePath)
                poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@TIMEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.LongTimePattern, pcSubReportName)
            ' The detail sub-reports only receive localized column captions, each read from
            ' resources under the same key as the parameter name.
            Case "BPR00100FOWorkingPermitSubReport.rpt"
                poMainReport.SetParameterValue("H_NO", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_NO"))
                poMainReport.SetParameterValue("H_WORKINGLIST", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_WORKINGLIST"))
            Case "BPR00100FOGoodsPermitSubReport.rpt"
                poMainReport.SetParameterValue("H_NO", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_NO"))
                poMainReport.SetParameterValue("H_ITEMLIST", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ITEMLIST"))
                poMainReport.SetParameterValue("H_QTY", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_QTY"))
                poMainReport.SetParameterValue("H_DESC", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_DESC"))
            Case "BPR00100APPRLISTSubReport.rpt"
                poMainReport.SetParameterValue("H_DESCRIPTION", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_DESCRIPTION"))
                poMainReport.SetParameterValue("H_NAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_NAME"))
                poMainReport.SetParameterValue("H_POSITION", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_POSITION"))
                poMainReport.SetParameterValue("H_ASSIGNMENTDATE", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "H_ASSIGNMENTDATE"))

        End Select
    End Sub

#End Region

#Region "Button e_From"
    ''' <summary>
    ''' Hands the lookup a DTO that carries only the currently selected property id, and names
    ''' BPR00100LookUp as the form to open.
    ''' </summary>
    Private Sub btnlSelectedeForm_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnlSelectedeForm.R_Before_Open_Form
        Dim loTmp As New BPR00100ServiceRef.BPR00100DTO
        loTmp._CPROPERTY_ID = cmbProperty.SelectedValue
        poTargetForm = New BPR00100LookUp
        poParameter = loTmp
    End Sub

    Private Sub btnlSelectedeForm_R_Return_LookUp(poReturnObject As Object) Handles btnlSelectedeForm.R_Return_LookUp

        'Set All Return Data To Textbox Here 
        Dim loEx As New R_Exception

        Try
            ' A returned record supplies the reference number, transaction code and tenant id that
            ' btnEmail_Click later sends. Storing them also clears the button's error marker.
            If (poReturnObject IsNot Nothing) Then

                Dim loResult As BPR00100ServiceRef.BPR00100DTO = CType(poReturnObject, BPR00100ServiceRef.BPR00100DTO)
                txtSelectedeForm.Text = loResult._CREFERENCE_NO
                VAR_CREFERENCE_NO = loResult._CREFERENCE_NO
                GCTRANSCODE = loResult._CTRANSACTION_CODE
                GCTENANTIDSELECTEDEFORM = loResult._CTENANT_ID
                loResult = Nothing
                ErrorProvider.SetError(btnlSelectedeForm, "")
            Else
                Dim loResult As BPR00100ServiceRef.BPR00100DTO = CType(poReturnObject, BPR00100ServiceRef.BPR00100DTO)
                txtSelectedeForm.Text = ""
                VAR_CREFERENCE_NO = ""
                GCTRANSCODE = ""
                GCTENANTIDSELECTEDEFORM = ""
                loResult = Nothing
                ErrorProvider.SetError(btnlSelectedeForm, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS016"))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Any exception is collected and rethrown here, including a failed cast when the returned
        ' object is not a BPR00100DTO.
        loEx.ThrowExceptionIfErrors()

    End Sub
#End Region

#Region "AllCheckBox"
    'AllEform
    Private Sub cbAlleForm_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbAlleForm.ToggleStateChanged
        ' Setting the index to -1 clears the selection, so no eForm type stays chosen while the
        ' combo is disabled.
        If cbAlleForm.Checked Then
            cmbeFormType.Enabled = False
            cmbeFormType.SelectedIndex = -1
        Else
            cmbeFormType.Enabled = True
        End If
    End Sub

    'AllUnit
    Private Sub cbAllUnit_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbAllUnit.ToggleStateChanged
        ' Selecting all units turns off unit and tenant filtering and blanks both text boxes.
        ' Unchecking restores unit mode as the default: rbUnit is checked, the unit button is
        ' enabled and the tenant button is not. The text boxes stay disabled in both branches, so
        ' their values only come from the lookup buttons.
        If cbAllUnit.Checked Then
            cmbUnit.Enabled = False
            cmbUnit.SelectedIndex = -1
            rbUnit.Enabled = False
            rbTenant.Enabled = False
            rbUnit.IsChecked = False
            rbTenant.IsChecked = False
            txtUnit.Enabled = False
            txtTenant.Enabled = False
            txtUnit.Text = ""
            txtTenant.Text = ""
            btnlSelectedUnit.Enabled = False
            btnlSelectedTenant.Enabled = False
        Else
            cmbUnit.Enabled = True
            rbUnit.Enabled = True
            rbTenant.Enabled = True
            rbUnit.IsChecked = True
            rbTenant.IsChecked = False
            txtUnit.Enabled = False
            txtTenant.Enabled = False
            txtUnit.Text = ""
            txtTenant.Text = ""
            btnlSelectedUnit.Enabled = True
            btnlSelectedTenant.Enabled = False
        End If
    End Sub

    'AllTrxStatus
    Private Sub cbAllTrxStatus_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbAllTrxStatus.ToggleStateChanged
        ' Checking sets all seven status boxes and locks their panel. Unchecking clears all seven
        ' and unlocks it, so the user starts from none selected rather than from the earlier
        ' picks.
        If cbAllTrxStatus.Checked Then
            cbDraft.Checked = True
            cbOpen.Checked = True
            cbInprogress.Checked = True
            cbApproved.Checked = True
            cbClosed.Checked = True
            cbRejected.Checked = True
            cbCancelled.Checked = True
            pnlTrxStatus.Enabled = False
        Else
            cbDraft.Checked = False
            cbOpen.Checked = False
            cbInprogress.Checked = False
            cbApproved.Checked = False
            cbClosed.Checked = False
            cbRejected.Checked = False
            cbCancelled.Checked = False
            pnlTrxStatus.Enabled = True
        End If
    End Sub

    'AllRealStatus
    Private Sub cbAllRealStatus_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles cbAllRealStatus.ToggleStateChanged
        ' Same pattern for the three progress statuses, except each box is disabled on its own
        ' because there is no panel.
        If cbAllRealStatus.Checked Then
            cbNew.Checked = True
            cbOngoing.Checked = True
            cbCompleted.Checked = True

            cbNew.Enabled = False
            cbOngoing.Enabled = False
            cbCompleted.Enabled = False
        Else
            cbNew.Checked = False
            cbOngoing.Checked = False
            cbCompleted.Checked = False

            cbNew.Enabled = True
            cbOngoing.Enabled = True
            cbCompleted.Enabled = True
        End If
    End Sub

#End Region

#Region "Button Unit And Tenant"
    ''' <summary>
    ''' Same parameter pattern as the eForm lookup, but it opens BPR00100LookUpT.
    ''' </summary>
    Private Sub btnlSelectedTenant_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnlSelectedTenant.R_Before_Open_Form
        Dim loTmp As New BPR00100ServiceRef.BPR00100DTO
        loTmp._CPROPERTY_ID = cmbProperty.SelectedValue
        poTargetForm = New BPR00100LookUpT
        poParameter = loTmp
    End Sub

    Private Sub btnlSelectedTenant_R_Return_LookUp(poReturnObject As Object) Handles btnlSelectedTenant.R_Return_LookUp

        'Set All Return Data To Textbox Here 
        Dim loEx As New R_Exception

        Try
            ' The tenant name is for display only. The id goes to GCTENANTID, which is separate
            ' from GCTENANTIDSELECTEDEFORM set by the eForm lookup.
            If (poReturnObject IsNot Nothing) Then

                Dim loResult As BPR00100ServiceRef.BPR00100DTO = CType(poReturnObject, BPR00100ServiceRef.BPR00100DTO)
                txtTenant.Text = loResult._CTENANT_NAME
                GCTENANTID = loResult._CTENANT_ID
                loResult = Nothing
                ErrorProvider.SetError(btnlSelectedTenant, "")
            Else
                Dim loResult As BPR00100ServiceRef.BPR00100DTO = CType(poReturnObject, BPR00100ServiceRef.BPR00100DTO)
                txtTenant.Text = ""
                GCTENANTID = ""
                loResult = Nothing
                ErrorProvider.SetError(btnlSelectedTenant, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS016"))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Same parameter pattern, but it opens BPR00100LookUpU.
    ''' </summary>
    Private Sub btnlSelectedUnit_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnlSelectedUnit.R_Before_Open_Form
        Dim loTmp As New BPR00100ServiceRef.BPR00100DTO
        loTmp._CPROPERTY_ID = cmbProperty.SelectedValue
        poTargetForm = New BPR00100LookUpU
        poParameter = loTmp
    End Sub

    Private Sub btnlSelectedUnit_R_Return_LookUp(poReturnObject As Object) Handles btnlSelectedUnit.R_Return_LookUp

        'Set All Return Data To Textbox Here 
        Dim loEx As New R_Exception

        Try
            ' The returned unit type's name fills txtUnit, and its code goes to GCUNITID.
            If (poReturnObject IsNot Nothing) Then

                Dim loResult As BPR00100ServiceRef.BPR00100DTO = CType(poReturnObject, BPR00100ServiceRef.BPR00100DTO)
                txtUnit.Text = loResult._CUNIT_TYPE_NAME
                GCUNITID = loResult._CUNIT_TYPE
                loResult = Nothing
                ErrorProvider.SetError(btnlSelectedUnit, "")
            Else
                Dim loResult As BPR00100ServiceRef.BPR00100DTO = CType(poReturnObject, BPR00100ServiceRef.BPR00100DTO)
                txtUnit.Text = ""
                GCUNITID = ""
                loResult = Nothing
                ErrorProvider.SetError(btnlSelectedUnit, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS016"))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub
#End Region


    ''' <summary>
    ''' Acts only when rbUnit becomes checked: it enables just the unit lookup and blanks the tenant
    ''' text. The event for the button being unchecked does nothing here.
    ''' </summary>
    Private Sub rbUnit_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbUnit.ToggleStateChanged
        If rbUnit.IsChecked Then
            btnlSelectedUnit.Enabled = True
            btnlSelectedTenant.Enabled = False
            txtTenant.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The mirror of rbUnit: it enables just the tenant lookup and blanks the unit text.
    ''' </summary>
    Private Sub rbTenant_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles rbTenant.ToggleStateChanged
        If rbTenant.IsChecked Then
            btnlSelectedUnit.Enabled = False
            btnlSelectedTenant.Enabled = True
            txtUnit.Text = ""
        End If
    End Sub

#Region "e-mail"
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        Dim loEx As New R_Exception
        Dim loResult As New BPR00100ServiceRef.BPR00100DTO
        Dim loParam As New BPR00100ServiceRef.BPR00100DTO

        Try
            'cek textbox eform
            If String.IsNullOrWhiteSpace(txtSelectedeForm.Text) Then
                ' With no eForm chosen, PS010 is added to the error list and Exit Try jumps to the
                ' result check below, which displays it.
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS010"))
                Exit Try
            End If

            ' Answering No leaves through Exit Sub, so neither the error display nor the success
            ' message appears.
            If R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion"), "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ProgressBar1.Visible = True

                ' This must come before sendEmail, because generatePDF sets GCPATH, the file that
                ' sendEmail attaches.
                generatePDF()

                ' The request is built from the property combo, the current user, and the three
                ' values the eForm lookup stored.
                loParam._CPROPERTY_ID = cmbProperty.SelectedValue
                loParam._CTRANSACTION_CODE = GCTRANSCODE
                loParam._CREFERENCE_NO = VAR_CREFERENCE_NO
                loParam._CTENANT_ID = GCTENANTIDSELECTEDEFORM
                loParam._CUSER_ID = VAR_CUSER_ID

                loResult = getEmailIdAndFormat(loParam)
                sendEmail(loResult)

                ProgressBar1.Visible = False
            Else
                Exit Sub
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' generatePDF and sendEmail rethrow their collected errors, so their failures reach this
        ' check through the Catch above. The progress bar is hidden again here because the Try
        ' body may have stopped before it was hidden. "Success" is shown only when no error was
        ' collected.
        If loEx.Haserror Then
            ProgressBar1.Visible = False
            R_DisplayException(loEx)
        Else
            MsgBox("Success")
        End If

    End Sub

    Private Sub sendEmail(poParam As BPR00100ServiceRef.BPR00100DTO)
        Dim _loEx As New R_Exception
        Dim loTemp As R_EmailEngineFrontPar = Nothing
        Dim loEmail As New R_EmailEngineClient()
        Dim lcRtn As String

        Try
            ' Identifies the program, user and company, then copies body, sender, recipients, HTML
            ' flag, BCC and subject from the DTO. CC is always sent as empty.
            loTemp.PROGRAM_ID = "BPR00100"
            loTemp.USER_ID = VAR_CUSER_ID
            loTemp.COMPANY_ID = VAR_CCOMP_ID

            loTemp.Message.EMAIL_BODY = poParam._CEMAIL_BODY
            loTemp.Message.EMAIL_FROM = poParam._CEMAIL_FROM
            loTemp.Message.EMAIL_TO = poParam._CEMAIL_TO
            loTemp.Message.FLAG_HTML = poParam._LFLAG_HTML
            loTemp.Message.EMAIL_BCC = poParam._CEMAIL_BCC
            loTemp.Message.EMAIL_CC = ""
            loTemp.Message.EMAIL_SUBJECT = poParam._CEMAIL_SUBJECT

            'Add Attachments
            If loTemp.Attachments Is Nothing Then loTemp.Attachments = New List(Of R_EmailEngineFrontFile)
            ' Attaches one file, the PDF at GCPATH, with the eForm reference number as its id.
            ' Name and extension are split from that path: "EFORM-X-ddMMyyyy.pdf" gives the name
            ' "EFORM-X-ddMMyyyy" and the extension ".pdf".
            loTemp.Attachments.Add(New R_EmailEngineFrontFile With {
                                      .FileId = txtSelectedeForm.Text,
                                      .FileName = Path.GetFileNameWithoutExtension(GCPATH),
                                      .FileExtension = Path.GetExtension(GCPATH),
                                      .FilePath = GCPATH
                                  })
            'Call Email Engine BL
            lcRtn = loEmail.R_SaveEmail(loTemp)

        Catch ex As Exception
            _loEx.Add(ex)
        End Try

        ' Errors are rethrown to btnEmail_Click, which adds them to its own list and displays
        ' them.
        _loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Crystal Report"
    ''' <summary>
    ''' Each call creates a new CrystalClass and assigns it to CLS, sets the title and output name,
    ''' and runs R_GetReport. It then reads the resulting PDF path into GCPATH for sendEmail to use.
    ''' </summary>
    Sub generatePDF()
        Dim _loEx As New R_Exception
        CLS = New CrystalClass

        Try
            gcProgramId = "BPR00100"
            CLS.R_ReportTitle = "eForm-Report"
            ' Day and month are zero-padded to two digits and followed by the four-digit year.
            ' Reference "ABC" on the 5th of March gives "EFORM-ABC-0503" plus the year. A second
            ' export of the same eForm on the same day produces the same name.
            gcFileName = "EFORM-" & txtSelectedeForm.Text & "-" & String.Format("{0:00}", Today.Day).ToString & String.Format("{0:00}", Today.Month).ToString & Today.Year.ToString

            CLS.R_UserAndFileName = gcFileName
            CLS.R_GetReport()

            GCPATH = CLS.R_PdfFilePath

        Catch ex As Exception
            _loEx.Add(ex)
        End Try

        _loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

End Class
