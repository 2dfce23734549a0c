' Drives a screen that synchronizes data for one chosen data code. On open it shows the current
' company, loads the code list and keeps Process disabled. Picking a code shows its description
' and enables Process. Validation asks the service whether the form may open. Process asks for
' confirmation, runs the synchronization, then reports completion and closes the program. Each
' handler collects errors in an R_Exception and displays them itself.
Imports R_Common
Imports R_FrontEnd
Imports GSB01010Common
Imports GSB01010FrontResources

Partial Public Class GSB01010

    ''' <summary>
    ''' These values are read from the global session when the form instance is created, so later
    ''' changes to the session do not reach this form.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_GlobalVar.CultureUI.TwoLetterISOLanguageName


    Private Sub GSB01010_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim Resources_Dummy_Class As New Resources_Dummy_Class

        Try
            txtDestination.Text = VAR_CCOMP_ID

            bsCmbDataCode.DataSource = GetCmbDataCode()
            ' Starting with no selection makes the user pick a code before Process can be enabled.
            cmbDataCode.SelectedIndex = -1
            txtDataDesc.Text = ""

            btnProcess.Enabled = False

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub cmbDataCode_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbDataCode.SelectedIndexChanged
        ' A cleared selection, such as index -1 from initialization, takes the Else branch and
        ' disables Process.
        If cmbDataCode.SelectedValue <> Nothing Then
            ' The cast depends on GetCmbDataCode binding a list of GSB01010DTO.
            txtDataDesc.Text = CType(bsCmbDataCode.Current, GSB01010ServiceRef.GSB01010DTO)._CDATA_DESC
            btnProcess.Enabled = True
        Else
            txtDataDesc.Text = ""
            btnProcess.Enabled = False
        End If

    End Sub

    Private Sub GSB01010_R_ValidationOpenForm(ByRef plValid As Boolean, ByRef poError As R_Common.R_Exception) Handles Me.R_ValidationOpenForm
        Dim loEx As New R_Exception

        Try

            ' A blank or whitespace answer from the service counts as invalid, and the resource
            ' error is displayed directly.
            If String.IsNullOrWhiteSpace(ValidateProperty()) Then
                plValid = False
                loEx.Add(R_Utility.R_GetError((GetType(Resources_Dummy_Class)), "PSVALIDATEFORM"))
            Else
                plValid = True
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If

    End Sub


    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loEx As New R_Exception
        Dim loConfirm As DialogResult

        Try
            loConfirm = R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Confirm"), R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Warning"), System.Windows.Forms.MessageBoxButtons.YesNo)
            If loConfirm = Windows.Forms.DialogResult.Yes Then
                SynchronizeProcess()
            Else
                ' Declining returns before the completion message, so the form stays open.
                Exit Sub
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' The completion message and closing happen only when SynchronizeProcess raised nothing;
        ' otherwise the error is shown and the form remains.
        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        Else
            R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_ProcessComplete"), R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Complete"))
            R_CloseProgram()

        End If
    End Sub


End Class
