' Imports rows from an Excel workbook into a grid, then sends them to a server-side batch process
' tagged with the account type received from the master form. The master passes the account type
' on init. Browse or typing fills the file path, Import reads the sheet into bsGSM01301, and
' Process turns the bound rows into GSM01300TemporaryDTO objects. The batch runs through
' R_ProcessAndUploadClient on bgwGSM01301 and reports back through ProcessComplete or
' ProcessError. Cancel clears the rows and re-enables Import, which the grid display handler
' disables while rows are bound.
#Region " Imports "
Imports R_FrontEnd
Imports GSM01300BackCommon
Imports GSM01300FrontResources
Imports R_Common
Imports RHAPSODY_LookUp
Imports System.ServiceModel
#End Region

Public Class GSM01301

#Region " Variabel Member = CLASS GSM01300 "
    ''' <summary>
    ''' Account type code from the master, sent both as the cGlAccountTp batch parameter and on
    ''' every row.
    ''' </summary>
    Private VAR_CGLACCOUNT_TP As String
    ''' <summary>
    ''' Description of the account type, shown only in txtAccountType.
    ''' </summary>
    Private VAR_CGLACCOUNT_TP_DESC As String
#End Region

#Region " Form Events"
    Private Sub GSM01301_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        ' Reports OK to the owner however the form is closed; the owner must be an R_FormBase or
        ' the cast throws.
        CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(DialogResult.OK)
    End Sub

    Private Sub GSM01301_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        ' poParameter is late-bound, so these members are resolved at run time and a missing one
        ' throws here.
        VAR_CGLACCOUNT_TP = poParameter._cGlAccountTp
        VAR_CGLACCOUNT_TP_DESC = poParameter._cGlAccountTpDesc

        txtAccountType.Text = VAR_CGLACCOUNT_TP_DESC
        txtFileSource.Focus()
    End Sub
#End Region


#Region " Private Methode "
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' The dialog opens in the application folder and lists only .xls and .xlsx files; the
        ' chosen path is taken in the FileOk handler.
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog1.Filter = "Excel File (*.xls;*.xlsx) |*.xls;*.xlsx"
        OpenFileDialog1.ShowDialog()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        bsGSM01301.Clear()
        btnImport.Enabled = True
    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loEx As New R_Exception
        Dim lcRtn As String
        Dim loParam As R_BatchParameter
        Dim loListGL As List(Of GSM01300BackCommon.GSM01300TemporaryDTO)
        Dim loRtn As R_ProcessAndUploadClient
        Dim loProcessParam As R_KeyValue
        Dim loUserParam As New List(Of R_KeyValue)
        Dim LoEx2 As New R_Exception

        Try
            btnProcess.Enabled = False

            loListGL = New List(Of GSM01300BackCommon.GSM01300TemporaryDTO)
            ' The client runs the batch on bgwGSM01301 and reports its end through ProcessError or
            ' ProcessComplete, so both handlers are attached before R_BatchProcess is called.
            loRtn = New R_FrontEnd.R_ProcessAndUploadClient(bgwGSM01301, Nothing, Nothing)
            AddHandler loRtn.ProcessError, AddressOf ProcessError
            AddHandler loRtn.ProcessComplete, AddressOf ProcessComplete
            ' Besides the rows, the server gets three user parameters: the account type, today's
            ' date as text in YYYYMMDD_WO_Symbol format, and the action IMPORT.
            With loProcessParam
                .Key = "cGlAccountTp"
                .Value = VAR_CGLACCOUNT_TP
                loUserParam.Add(loProcessParam)

                .Key = "dDate"
                .Value = Common.setStringFromDateTime(Date.Now, DateTimeFormat.YYYYMMDD_WO_Symbol)
                loUserParam.Add(loProcessParam)

                .Key = "CACTION"
                .Value = "IMPORT"
                loUserParam.Add(loProcessParam)
            End With


            'assign ke big object
            If gvGSM01301.Rows.Count > 0 Then
                ' Each bound ExcelDTO becomes one temporary DTO. Comparing with vbNullString is
                ' true for Nothing and for an empty string, so missing cells are sent as empty
                ' strings. Create and update stamps both take the current user and time.
                For Each loEx_Row As ExcelDTO In bsGSM01301.DataSource
                    loListGL.Add(New GSM01300TemporaryDTO() With {
                        .CGLACCOUNT_NO = IIf(loEx_Row.Account_No = vbNullString, "", loEx_Row.Account_No),
                        .CGLACCOUNT_TP = IIf(VAR_CGLACCOUNT_TP = vbNullString, "", VAR_CGLACCOUNT_TP),
                        .CGLACCOUNT_NAME = IIf(loEx_Row.Account_Name = vbNullString, "", loEx_Row.Account_Name),
                        .CBSIS = IIf(loEx_Row.BSIS = vbNullString, "", loEx_Row.BSIS),
                        .CDBCR = IIf(loEx_Row.DbCr = vbNullString, "", loEx_Row.DbCr),
                        .CUPDATE_BY = R_FrontEnd.R_GlobalVar.UserId,
                        .DUPDATE_DATE = Date.Now,
                        .CCREATE_BY = R_FrontEnd.R_GlobalVar.UserId,
                        .DCREATE_DATE = Date.Now
                        })
                Next

            End If


            'PROCESS PAKE NOTIF
            With loParam
                .COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                .USER_ID = R_FrontEnd.R_GlobalVar.UserId
                .ClassName = "GSM01300Back.GSM01300Cls"
                ' When the grid has no rows this is an empty list, and the batch is still started.
                .BigObject = loListGL
                .UserParameters = loUserParam
            End With
            Dim intRtn = 6
            lcRtn = loRtn.R_BatchProcess(loParam, intRtn)

        Catch ex As Exception
            ' Only errors raised while building or starting the batch land here; failures inside
            ' the batch arrive through ProcessError or ProcessComplete.
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click

        Dim loEx As New R_Exception
        Dim dsExcel As DataSet
        Dim lcFileName As String
        Dim loExcelData As List(Of ExcelDTO)
        Dim loExcel As System.Data.DataTable
        Dim llException As New R_Exception

        Try

            dsExcel = New DataSet
            ' Empty table shaped from ExcelDTO and named Account, the same name given to the
            ' reader, so it can be looked up by that name afterwards.
            loExcel = R_Utility.R_Createtable(Of GSM01300BackCommon.ExcelDTO)()
            loExcel.TableName = "Account"
            dsExcel.Tables.Clear()
            dsExcel.Tables.Add(loExcel)
            lcFileName = txtFileSource.Text
            ' Reads columns A to D of the file at the path in txtFileSource into the Account
            ' table; a typed path works as well as a browsed one.
            dsExcel = R_Common.R_Excel.R_ReadFromExcel(lcFileName, dsExcel, {"Account"}, "A:D", True)
            loExcel = dsExcel.Tables("Account")
            ' Converts the rows back to ExcelDTO objects, the list that btnProcess later walks
            ' through bsGSM01301.
            loExcelData = R_Utility.R_ConvertTo(Of GSM01300BackCommon.ExcelDTO)(loExcel)

            If loExcelData Is Nothing Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
                ' Exit Sub inside Try still runs Finally, so the PS003 message is displayed.
                Exit Sub
            Else
                bsGSM01301.DataSource = loExcelData
                btnProcess.Enabled = True
            End If

        Catch faultex As FaultException(Of R_ServiceExceptions)
            ' Service faults carrying R_ServiceExceptions keep their own error list, while other
            ' faults and exceptions are added whole.
            loEx.ErrorList.AddRange(faultex.Detail.Exceptions)
        Catch fex As System.ServiceModel.FaultException
            loEx.Add(fex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loEx.Haserror = True Then
                R_DisplayException(loEx)
            End If
        End Try

    End Sub

#End Region

#Region " Batch Event Handlers "
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As R_Common.eProcessResultMode)
        Dim loEx As New R_Exception
        Dim loProcessparam As R_UploadAndProcessKey
        Dim loResult As List(Of R_ErrorStatusReturn)
        Dim loClient As R_ProcessAndUploadClient

        ' Only Complete and ErrorHeader are handled; any other result mode does nothing here.
        Select Case poProcessResultMode
            Case eProcessResultMode.Complete
                R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_processComplete"),
                                        R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_message"))
                gvGSM01301.R_RefreshGrid(New Object)

            Case eProcessResultMode.ErrorHeader
                Try
                    btnProcess.Enabled = True

                    loProcessparam = New R_UploadAndProcessKey With {
                        .COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId,
                        .USER_ID = R_FrontEnd.R_GlobalVar.UserId,
                        .KEY_GUID = pcKeyGuid
                    }
                    ' A new client fetches the errors the server stored under pcKeyGuid, the key
                    ' of the failed batch, and each one becomes an entry keyed by its sequence
                    ' number.
                    loClient = New R_ProcessAndUploadClient(bgwGSM01301, Nothing, Nothing)
                    loResult = loClient.R_GetErrorProcess(loProcessparam)
                    For Each loErr In loResult
                        loEx.Add(loErr.SeqNo.ToString(), loErr.ErrorMessage)
                    Next

                Catch ex As Exception
                    loEx.Add(ex)
                End Try
                If loEx.Haserror Then
                    R_DisplayException(loEx)
                End If
        End Select
    End Sub

    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loEx As R_Exception = New R_Exception

        ' Re-enabled before anything is shown so the user can retry after the batch fails.
        btnProcess.Enabled = True
        If ex.Haserror = True Then
            loEx.Add(ex)
        End If

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

#End Region

    Private Sub gvGSM01301_R_Display(ByVal poEntity As Object, ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode) Handles gvGSM01301.R_Display
        If bsGSM01301.DataSource IsNot Nothing Then
            ' Once rows are bound Import stays disabled, so a new import needs Cancel first.
            btnImport.Enabled = False
        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The chosen path goes into the text box, which is where btnImport reads it from.
        Me.txtFileSource.Text = Me.OpenFileDialog1.FileName
    End Sub

End Class
