' Handles the Redraft button on the BPT00400 form. After a yes/no confirmation, the current record
' gets the session's user, company and language and is passed to doRedraftProcess. The code then
' shows any collected errors or refreshes the list grid.
Imports R_Common
Imports R_FrontEnd
Imports BPT00400FrontResources
Imports BPT00400Front.BPT00400ServiceRef

Partial Public Class BPT00400
    Inherits R_FrontEnd.R_FormBase

#Region "Event Region"
    Private Sub btnRedraft_Click(sender As Object, e As EventArgs) Handles btnRedraft.Click
        Dim loEx As New R_Exception
        Dim loResult As DialogResult
        Dim loCurrent As BPT00400DTO

        loCurrent = CType(bsForm.Current, BPT00400DTO)

        Try
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion4", Nothing, ""), "", MessageBoxButtons.YesNo)

            If loResult = Windows.Forms.DialogResult.Yes Then

                loCurrent._CUSER_ID = gcUserId
                loCurrent._CCOMPANY_ID = gcCompanyId
                loCurrent._CLANG_ID = gcLanguageId


                doRedraftProcess(loCurrent)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Failures from the prompt or the redraft are gathered in loEx rather than thrown, so the
        ' grid refreshes only when the user chose Yes and nothing failed.
        If loEx.Haserror Then
            R_DisplayException(loEx)
        ElseIf loResult = Windows.Forms.DialogResult.Yes Then
            '*testing
            MsgBox("Success")
            '*Refresh Screen
            gvList.R_RefreshGrid(New Object)

        End If
    End Sub
#End Region

End Class
