' Lets a user bulk-create user accounts from an Excel sheet and submit them as a background batch
' to a back-end class. The owner passes in the list of existing users. Load reads the chosen .xls
' file into a grid, with rows whose user ID is already in that list flagged and shown in red. The
' grid's save-batch event then validates the rows, optionally drops the flagged ones, and may send
' a password e-mail per user. It then starts the batch through an upload client whose completion
' and error events are handled by ProcessComplete and ProcessError.
Imports System
Imports System.ComponentModel
Imports R_Common
Imports R_FrontEnd
Imports SAM01200Common
Imports SAM01200Front.SAM01200ServiceRef

Public Class MultipleUser
    ''' <summary>
    ''' Endpoint used to build the service client in the save-batch handler, where it is only used
    ''' to fetch the SMTP sender for password e-mails.
    ''' </summary>
    Dim C_ServiceName As String = "SAM01200Service/SAM01200Service.svc"

    Dim C_ServiceNameStream As String = "SAM00200Service/SAM00200StreamingService/SAM00200StreamingService.svc"

    ''' <summary>
    ''' Existing users received from the owner in R_Init_From_Master; btnLoad_Click queries it for
    ''' every loaded row, so it must be set before Load is clicked.
    ''' </summary>
    Dim _oUserList As List(Of SAM01200UserDTO)
#Region "Process and Upload"
    ''' <summary>
    ''' Raised by the upload client when the batch finishes; both outcomes re-enable the save button
    ''' that the save-batch handler disabled, and success only shows a completion message.
    ''' </summary>
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As R_Common.eProcessResultMode)
        Select Case poProcessResultMode
            Case R_Common.eProcessResultMode.Succedded
                btnSaveBatch.Enabled = True
                R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(SAM01200FrontResources.Resources_Dummy_Class), "_ProcessComplete", Nothing, ""), MessageBoxButtons.OK)
            Case R_Common.eProcessResultMode.Failed
                btnSaveBatch.Enabled = True
                Dim loEx As New R_Exception
                Dim llstError As List(Of R_Common.R_ErrorStatusReturn)
                Dim loProcessUpload As R_FrontEnd.R_ProcessAndUploadClient

                ' A separate client is created here only to fetch the server-side error rows for
                ' this batch, which are looked up by company, user and the batch key GUID.
                loProcessUpload = New R_FrontEnd.R_ProcessAndUploadClient(bw, progBar, lblProcess)

                Dim loUploadProcessKey As R_Common.R_UploadAndProcessKey


                Try
                    'create parameter contain key guid
                    loUploadProcessKey = New R_Common.R_UploadAndProcessKey With
                        {
                          .COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId,
                          .USER_ID = R_FrontEnd.R_GlobalVar.UserId,
                          .KEY_GUID = pcKeyGuid
                        }
                    'call function get error process
                    llstError = loProcessUpload.R_GetErrorProcess(loUploadProcessKey)
                    For Each lcError As R_Common.R_ErrorStatusReturn In llstError
                        ' Each server error is keyed by its sequence number, so the rethrown
                        ' exception shows one entry per failed item.
                        loEx.Add(lcError.SeqNo.ToString, lcError.ErrorMessage)
                    Next
                Catch ex As Exception
                    loEx.Add(ex)
                End Try

                ' Errors are thrown instead of displayed, so they propagate out of this event
                ' handler.
                If (loEx.Haserror) Then
                    loEx.ThrowExceptionIfErrors()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Raised when the batch itself errors; errors are copied into a fresh exception and displayed
    ''' rather than thrown, and the save button is re-enabled even if the list is empty.
    ''' </summary>
    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim ResultErr As New R_Exception
        btnSaveBatch.Enabled = True

        If ex.Haserror = True Then

            For Each loErr In ex.ErrorList
                ResultErr.Add(loErr)
            Next
        End If
        If ResultErr.Haserror Then
            Me.R_DisplayException(ResultErr)
        End If
    End Sub
#End Region


    Private Sub MultipleUser_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loRouteRes As SAM01200FrontResources.Resources_Dummy_Class

        loRouteRes = New SAM01200FrontResources.Resources_Dummy_Class
        ' The owner must pass a List(Of SAM01200UserDTO); any other type makes this cast fail.
        _oUserList = CType(poParameter, List(Of SAM01200UserDTO))

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        With opfd
            .InitialDirectory = My.Application.Info.DirectoryPath
            .Filter = "Excel File (*.xls) |*.xls"
            .ShowDialog()
        End With
    End Sub

    Private Sub opfd_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles opfd.FileOk
        ' The path is only copied into the text box, and nothing is read until Load is clicked.
        Me.txtPath.Text = Me.opfd.FileName
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim loEx As New R_Exception
        Dim loDs As New DataSet
        Dim loDT As System.Data.DataTable
        Dim loList As List(Of BatchUserDTO)
        Dim loSaveList As New List(Of BatchUserDTO)

        Try
            ' A blank path adds error PS005 and skips reading; the error is shown at the end of
            ' the method.
            If String.IsNullOrWhiteSpace(Me.txtPath.Text) Then
                loEx.Add(R_Utility.R_GetError( _
                    GetType(SAM01200FrontResources.Resources_Dummy_Class), "PS005", Nothing, ""))
                Exit Try
            End If

            If Me.Validate() = True Then
                'Create Table and Fill
                loDT = R_Utility.R_Createtable(Of BatchUserDTO)(Nothing)
                loDT.TableName = "USER"
                ' Defaults make rows added with these columns unset come in as not-existing and
                ' with culture "en".
                loDT.Columns("LFLAG").DefaultValue = False
                loDT.Columns("CCULTURE_ID").DefaultValue = "en"
                loDs.Tables.Add(loDT)

                ' The data set is rebuilt by the Excel reader, so the table is fetched again by
                ' the name "USER" set above.
                loDs = R_Excel.R_ReadFromExcel(Me.txtPath.Text, loDs, Nothing, "", True)
                loDT = loDs.Tables("USER")
                loList = R_Utility.R_ConvertTo(Of BatchUserDTO)(loDT).ToList()

                For Each loEnt As BatchUserDTO In loList
                    ' An Excel row whose CUSER_ID matches an existing user gets LFLAG True; for
                    ' example, if the existing list holds U1 and the sheet has U1 and U2, only the
                    ' U1 row is flagged.
                    Dim veloUser As SAM01200UserDTO = _oUserList.Where(Function(z) z._CUSER_ID = loEnt.CUSER_ID).FirstOrDefault()
                    loSaveList.Add(New BatchUserDTO With {.CUSER_ID = loEnt.CUSER_ID,
                                   .CUSER_NAME = loEnt.CUSER_NAME,
                                   .CPOSITION = loEnt.CPOSITION,
                                   .CEMAIL_ADDRESS = loEnt.CEMAIL_ADDRESS,
                                   .CCULTURE_ID = loEnt.CCULTURE_ID,
                                   .LFLAG = veloUser IsNot Nothing})
                Next

                gvUser.R_RefreshGrid(loSaveList)

                ' Flagged rows are painted red in every cell so existing users stand out before
                ' saving.
                For Each lr As Telerik.WinControls.UI.GridViewRowInfo In gvUser.Rows
                    If CType(lr.Cells("LFLAG").Value, Boolean) Then
                        For i As Integer = 0 To lr.Cells.Count - 1
                            lr.Cells(i).Style.ForeColor = Color.Red
                        Next
                    End If
                Next
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub btnTemplate_Click(sender As Object, e As EventArgs) Handles btnTemplate.Click
        Dim loEx As New R_Exception
        Dim lcTemplatePath As String

        Try
            With svfd
                .InitialDirectory = My.Application.Info.DirectoryPath
                .Filter = "Excel File (*.xls) |*.xls"
                If (.ShowDialog() = DialogResult.OK) AndAlso (Not String.IsNullOrWhiteSpace(.FileName)) Then
                    lcTemplatePath = .FileName

                    ' Writes the embedded template workbook bytes to the chosen path; cancelling
                    ' the dialog or an empty name writes nothing.
                    R_Utility.ConvertByteToFile(lcTemplatePath, My.Resources.Template_USER)

                    R_FrontEnd.R_RadMessageBox.Show(R_Utility. _
                                         R_GetMessage(GetType(SAM01200FrontResources.Resources_Dummy_Class), "_Saved", Nothing, ""))

                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If

    End Sub

    Private Sub gvUser_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvUser.R_ServiceGetListRecord
        ' The grid's list request simply returns the entity it is given, so the list passed to
        ' R_RefreshGrid becomes the grid's data.
        poListEntityResult = poEntity

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Dim loForm As R_FrontEnd.R_FormBase
        ' The popup result is set on the owning form before closing so the caller sees Cancel.
        loForm = CType(Me.FindForm().Owner, R_FrontEnd.R_FormBase)
        loForm.R_SetPopUpResult(System.Windows.Forms.DialogResult.Cancel)

        Me.Close()
    End Sub

    Private Sub gvUser_R_ServiceSaveBatch(poEntityCollection As Object) Handles gvUser.R_ServiceSaveBatch
        Dim _ServiceClient As SAM01200ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of ISAM01200Service, SAM01200ServiceClient)(R_FrontEnd.e_ServiceClientType.RegularService, C_ServiceName)
        Dim loEx As R_Exception = New R_Exception
        Dim loBatchParameter As R_BatchParameter
        Dim loUploadClient As R_FrontEnd.R_ProcessAndUploadClient
        Dim loList As List(Of BatchUserDTO)
        Dim lcKeyRtn As String
        Dim loKeyValue As R_KeyValue
        Dim lvParams As New List(Of R_KeyValue)
        Dim liCount As Integer

        Dim loEmail As New EmailCls

        Try
            ' Disabled before validation. It is re-enabled when errors are rethrown below, when
            ' nothing is submitted, or when the batch completes or reports an error.
            btnSaveBatch.Enabled = False
            ' An empty grid stops here with an error, and the final block then re-enables the
            ' button and throws.
            If bsGvUser.List.Count = 0 Then
                loEx.Add("", "Please load data!")
                Exit Try
            End If

            'Validation untuk keperluan email
            Dim vi As BatchUserDTO = CType(poEntityCollection, List(Of BatchUserDTO)).FirstOrDefault(Function(x) String.IsNullOrWhiteSpace(x.CEMAIL_ADDRESS))
            ' Each of the three checks looks for the first offending row only, so any number of
            ' blank e-mails yields one PS009 error; all three run before the shared exit at 225.
            If vi IsNot Nothing Then loEx.Add(R_Utility.R_GetError( _
                    GetType(SAM01200FrontResources.Resources_Dummy_Class), "PS009", Nothing, ""))

            Dim vi2 As BatchUserDTO = CType(poEntityCollection, List(Of BatchUserDTO)).FirstOrDefault(Function(x) String.IsNullOrWhiteSpace(x.CUSER_ID))
            If vi2 IsNot Nothing Then loEx.Add(R_Utility.R_GetError( _
                    GetType(SAM01200FrontResources.Resources_Dummy_Class), "PS010", Nothing, ""))

            Dim vi3 As BatchUserDTO = CType(poEntityCollection, List(Of BatchUserDTO)).FirstOrDefault(Function(x) String.IsNullOrWhiteSpace(x.CUSER_NAME))
            If vi3 IsNot Nothing Then loEx.Add(R_Utility.R_GetError( _
                   GetType(SAM01200FrontResources.Resources_Dummy_Class), "PS011", Nothing, ""))

            If loEx.Haserror Then
                Exit Try
            End If

            loUploadClient = New R_FrontEnd.R_ProcessAndUploadClient(bw, progBar, lblProcess)
            'Event Handler
            AddHandler loUploadClient.ProcessError, AddressOf ProcessError
            AddHandler loUploadClient.ProcessComplete, AddressOf ProcessComplete

            ' Without overwrite, rows flagged as existing are dropped. If every row already
            ' exists, this exits with no error and re-enables the save button.
            If Me.cbOverwrite.Checked = False Then
                ' The copies omit LFLAG, so the flag never reaches the back end; with overwrite,
                ' flagged rows are sent alongside new ones.
                loList = CType(poEntityCollection, List(Of BatchUserDTO)).
                    Where(Function(x) x.LFLAG = False).
                    Select(Function(x) New BatchUserDTO With {
                               .CUSER_ID = x.CUSER_ID,
                           .CUSER_NAME = x.CUSER_NAME,
                           .CEMAIL_ADDRESS = x.CEMAIL_ADDRESS,
                           .CPOSITION = x.CPOSITION,
                           .CCULTURE_ID = x.CCULTURE_ID
                           }).ToList

                If loList.Count = 0 Then
                    btnSaveBatch.Enabled = True
                    Exit Try
                End If
            Else
                'overwrite existing user
                loList = CType(poEntityCollection, List(Of BatchUserDTO)).
                    Select(Function(x) New BatchUserDTO With {
                               .CUSER_ID = x.CUSER_ID,
                           .CUSER_NAME = x.CUSER_NAME,
                           .CEMAIL_ADDRESS = x.CEMAIL_ADDRESS,
                           .CPOSITION = x.CPOSITION,
                           .CCULTURE_ID = x.CCULTURE_ID
                           }).ToList
            End If

            ' The count passed to the batch client is taken after filtering; for example, 5 loaded
            ' rows with 2 flagged gives 3 when overwrite is off.
            liCount = loList.Count

            Dim lcSecurityAndAccountPolicy As String = R_FrontEnd.R_GlobalVar.SecurityParameter.cSecurityAndAccountPolicy
            ' Password e-mails are sent only when the security policy equals "byuser"; otherwise
            ' users are submitted without CEMAIL_ID.
            If lcSecurityAndAccountPolicy = "byuser" Then
                Dim cPasswordEncrypt As String
                Dim loEmailParamDTO As EmailParam
                Dim loUserParamDTO As SAM01200UserDTO
                Dim lcSMTPCriteria As String
                lcSMTPCriteria = _ServiceClient.getSMTP(R_FrontEnd.R_GlobalVar.CompId)
                'generate new password
                For Each loUserItem As BatchUserDTO In loList
                    ' get parameter for email
                    loEmailParamDTO.cSubject = "Your Password Details"
                    ' The user ID fills both the greeting and the Username slot, while the
                    ' Password slot is filled with the literal text {2}, so the body given to
                    ' sendEmail still carries that token.
                    loEmailParamDTO.cBody = String.Format("<P>Hello {0},</P>  " +
                                    "<P>&nbsp;</P>  <P>You have just registered " +
                                    "an account successfully. Here is your account information :</P>  " +
                                    "<P>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; " +
                                    "<STRONG>Username : {1}</STRONG></P>  " +
                                    "<P>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;<STRONG> " +
                                    "Password : {2}</STRONG></P>  <P>Please login and" +
                                    "&nbsp;change your password on my profile page.</P>  " +
                                    "<P>Thank you</P>", loUserItem.CUSER_ID, loUserItem.CUSER_ID, "{2}")
                    loEmailParamDTO.cEmailFrom = lcSMTPCriteria

                    ' get parameter for user
                    loUserParamDTO = New SAM01200UserDTO
                    loUserParamDTO._CEMAIL_ADDRESS = loUserItem.CEMAIL_ADDRESS

                    cPasswordEncrypt = loEmail.sendEmail(loUserParamDTO, loEmailParamDTO, R_FrontEnd.R_GlobalVar.CompId, R_FrontEnd.R_GlobalVar.UserId)

                    ' The value returned by sendEmail is stored in CEMAIL_ID only when non-empty,
                    ' so a failed or empty result leaves that field unset for the row.
                    If Not String.IsNullOrEmpty(cPasswordEncrypt) Then
                        loUserItem.CEMAIL_ID = cPasswordEncrypt
                    End If
                Next
            End If


            loBatchParameter.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
            loBatchParameter.USER_ID = R_FrontEnd.R_GlobalVar.UserId
            ' The back end resolves the processing class by this name, and BigObject carries the
            ' filtered list to it.
            loBatchParameter.ClassName = "SAM01200Back.MultipleUserCls"
            loBatchParameter.BigObject = loList

            loBatchParameter.UserParameters = lvParams

            ' Starts the background batch; the result arrives later through the ProcessComplete or
            ' ProcessError handlers attached above.
            lcKeyRtn = loUploadClient.R_BatchProcess(loBatchParameter, liCount)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Any validation or submission error re-enables the save button and is thrown out of the
        ' grid event.
        If loEx.Haserror Then
            btnSaveBatch.Enabled = True
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
End Class
