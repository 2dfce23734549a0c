' Runs a popup that imports LOB codes and names from an .xls sheet and submits them as a batch
' process. Initialisation stores the user and company IDs and empties the grid. Load reads the
' file, asks the service's checkLOB about every code and paints flagged rows red. The grid's
' save-batch event then sends the rows to a background process and closes the popup with OK. The
' process client reports back through ProcessComplete or ProcessError, which either reload the
' owning SAM00200 grid or show the errors.
Imports R_Common
Imports R_FrontEnd
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class SAM00210
    ''' <summary>
    ''' Endpoint for the HTTP client that btnLoad_Click opens to call checkLOB; that method closes
    ''' the client again in its Finally.
    ''' </summary>
    Dim C_ServiceName As String = "SAM00200Service/SAM00200Service.svc"
    Dim C_ServiceNameStream As String = "SAM00200Service/SAM00200StreamingService/SAM00200StreamingService.svc"
    ''' <summary>
    ''' User and company IDs captured in R_Init_From_Master; they stamp the batch request and the
    ''' error lookup after a failed process.
    ''' </summary>
    Private _CUSERID As String
    Private _CCOMPID As String


    ''' <summary>
    ''' Grid row type: the shared Excel DTO plus LFLAG, which holds the checkLOB result for the row.
    ''' LFLAG lives only in the grid, because the save converts rows back to the base DTO without
    ''' it.
    ''' </summary>
    <Serializable>
    Public Class SAM00200ExcelProcessDTO
        Inherits SAM00200Common.SAM00200ExcelDTO
        Public Property LFLAG As Boolean
    End Class

    ''' <summary>
    ''' Callback from the process client once the background batch ends. On Normal it confirms and
    ''' reloads the owner form's grid. On Error it fetches the per-row errors stored under pcKeyGuid
    ''' and adds each one under its sequence number.
    ''' </summary>
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As eProcessResultMode)
        Dim loEx As New R_Exception
        Try
            Select Case poProcessResultMode
                Case eProcessResultMode.Normal
                    R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(SAM00200FrontResources.Resources_Dummy_Class), "_ProcessComplete"), MessageBoxButtons.OK)
                    CType(Me.R_PopupOwner, SAM00200).gvLOB.R_RefreshGrid(New SAM00200ServiceRef.SAM00200DTO())
                Case eProcessResultMode.Error
                    ' A fresh client is built here only to read errors, so no progress bar or
                    ' label is attached.
                    Dim loProcessClient As New R_ProcessAndUploadClient(bw, Nothing, Nothing)
                    Dim loParam As R_UploadAndProcessKey
                    Try
                        loParam.COMPANY_ID = _CCOMPID
                        loParam.USER_ID = _CUSERID
                        loParam.KEY_GUID = pcKeyGuid
                        Dim lcResult As List(Of R_ErrorStatusReturn)
                        lcResult = loProcessClient.R_GetErrorProcess(loParam)

                        For Each loResult In lcResult
                            loEx.Add(loResult.SeqNo.ToString(), loResult.ErrorMessage)
                        Next


                    Catch ex As Exception
                        loEx.Add(ex)
                    End Try

                    ' The throw here is caught by the outer handler below, so the errors reach
                    ' R_DisplayException on this form instead of leaving the callback.
                    If loEx.Haserror Then
                        loEx.ThrowExceptionIfErrors()
                    End If
            End Select

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Callback for a process failure: copies the reported errors into a new exception and shows
    ''' them. An exception with no errors shows nothing.
    ''' </summary>
    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loEx As New R_Exception
        If ex.Haserror Then
            For Each loErr In ex.ErrorList
                loEx.Add(loErr)
            Next
        End If
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub SAM00210_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim res As New SAM00200FrontResources.Resources_Dummy_Class
        _CUSERID = R_FrontEnd.R_GlobalVar.UserId
        _CCOMPID = R_FrontEnd.R_GlobalVar.CompId
        ' Starts from an empty typed list so the grid knows the row type before any file is
        ' loaded.
        gvLOB.R_RefreshGrid(New List(Of SAM00200ExcelProcessDTO))
    End Sub


    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Only .xls files are offered. The chosen path reaches txtPath through opfd_FileOk, which
        ' runs only when the dialog is confirmed.
        opfd.InitialDirectory = My.Application.Info.DirectoryPath
        opfd.Filter = "Excel File (*.xls) |*.xls"
        opfd.ShowDialog()
    End Sub

    Private Sub opfd_FileOk(sender As Object, e As CancelEventArgs) Handles opfd.FileOk
        txtPath.Text = opfd.FileName
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim lcclient As SAM00200ServiceRef.SAM00200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM00200ServiceRef.ISAM00200Service, SAM00200ServiceRef.SAM00200ServiceClient)(R_FrontEnd.e_ServiceClientType.HTTP, C_ServiceName)
        Dim loEx As New R_Exception
        Dim ds As New DataSet
        Dim dt As DataTable
        Try
            ' An empty path adds the PS005 message, while a failed form validation skips the load
            ' without any message.
            If String.IsNullOrWhiteSpace(txtPath.Text) Then
                loEx.Add(R_Utility.R_GetError(GetType(SAM00200FrontResources.Resources_Dummy_Class), "PS005"))
            ElseIf Me.Validate Then
                Dim LcOldList As List(Of SAM00200ExcelProcessDTO)
                Dim LcNewList As New List(Of SAM00200ExcelProcessDTO)
                ' The table's columns come from the row DTO, so what the sheet yields converts
                ' straight back to that type. LFLAG defaults to False, so rows read without it
                ' still convert.
                dt = R_Utility.R_Createtable(Of SAM00200ExcelProcessDTO)(Nothing)
                dt.TableName = "LOB"
                dt.Columns("LFLAG").DefaultValue = False
                ds.Tables.Add(dt)
                ' R_ReadFromExcel returns the DataSet used from here on, so the table is fetched
                ' again from it by name.
                ds = R_Excel.R_ReadFromExcel(txtPath.Text, ds, Nothing, "", True)
                dt = ds.Tables("LOB")
                LcOldList = R_Utility.R_ConvertTo(Of SAM00200ExcelProcessDTO)(dt).ToList
                ' Rows are rebuilt with one checkLOB call per code, so a sheet of 200 rows makes
                ' 200 service calls before anything is shown.
                For Each row In LcOldList
                    LcNewList.Add(New SAM00200ExcelProcessDTO With {
                          .CLOB_CODE = row.CLOB_CODE,
                          .CLOB_NAME = row.CLOB_NAME,
                          .LFLAG = lcclient.checkLOB(row.CLOB_CODE)
                    })
                Next
                gvLOB.R_RefreshGrid(LcNewList)
                ' Colouring runs after R_RefreshGrid because the grid rows exist only then. Every
                ' cell of a row whose LFLAG is True turns red.
                For Each row As GridViewRowInfo In gvLOB.Rows
                    If CBool(row.Cells("LFLAG").Value) Then
                        For i As Integer = 0 To row.Cells.Count - 1
                            row.Cells(i).Style.ForeColor = System.Drawing.Color.Red
                        Next
                    End If
                Next
            End If

        Catch ex As Exception
            loEx.Add(ex)

        Finally
            lcclient.Close()
        End Try
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Both get handlers hand back the entity they receive, so the grid works on local data with no
    ''' service round trip.
    ''' </summary>
    Private Sub gvLOB_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvLOB.R_ServiceGetListRecord
        poListEntityResult = poEntity
    End Sub

    Private Sub gvLOB_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvLOB.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

    ''' <summary>
    ''' Sends the loaded rows to the back-end class as one batch. Errors go through
    ''' ThrowExceptionIfErrors at EndProcess, which hands them to the grid framework.
    ''' </summary>
    Private Sub gvLOB_R_ServiceSaveBatch(poEntityCollection As Object) Handles gvLOB.R_ServiceSaveBatch
        Dim loEx As New R_Exception
        Dim LcBigList As List(Of SAM00200Common.SAM00200ExcelDTO)
        Dim lcParam As R_BatchParameter
        Dim UserParameters As New List(Of R_KeyValue)
        Dim loUserParam As R_KeyValue
        Try
            ' An empty grid jumps straight to EndProcess with this error, so nothing is sent.
            If bsGvLOB.List.Count = 0 Then
                loEx.Add("", "Please load data!")
                GoTo EndProcess
            End If

            ' USERID and DDATE travel with the batch as user parameters.
            loUserParam.Key = "USERID"
            loUserParam.Value = _CUSERID
            UserParameters.Add(loUserParam)

            loUserParam.Key = "DDATE"
            loUserParam.Value = Date.Now
            UserParameters.Add(loUserParam)

            ' This client drives the progress bar and label, and its events lead back to
            ' ProcessError and ProcessComplete.
            Dim loProcessClient As New R_ProcessAndUploadClient(bw, progBar, lblProcess)
            AddHandler loProcessClient.ProcessError, AddressOf ProcessError
            AddHandler loProcessClient.ProcessComplete, AddressOf ProcessComplete

            ' Without Overwrite, rows flagged by checkLOB are dropped, so 5 rows with 2 flagged
            ' send 3. If every row is flagged, the jump to EndProcess carries no error, so nothing
            ' is sent and the popup stays open.
            If Not cbOverwrite.Checked Then
                LcBigList = CType(poEntityCollection, List(Of SAM00200ExcelProcessDTO)).Where(Function(x)
                                                                                                  Return Not x.LFLAG
                                                                                              End Function).Select(Function(x)
                                                                                                                       Return New SAM00200Common.SAM00200ExcelDTO With {
                                                                                                                             .CLOB_CODE = x.CLOB_CODE,
                                                                                                                             .CLOB_NAME = x.CLOB_NAME
                                                                                                                        }
                                                                                                                   End Function).ToList
                If LcBigList.Count = 0 Then
                    GoTo EndProcess
                End If
            Else
                ' With Overwrite checked, every row is sent, flagged or not.
                LcBigList = CType(poEntityCollection, List(Of SAM00200ExcelProcessDTO)).Select(Function(x)
                                                                                                   Return New SAM00200Common.SAM00200ExcelDTO With {
                                                                                                        .CLOB_CODE = x.CLOB_CODE,
                                                                                                        .CLOB_NAME = x.CLOB_NAME
                                                                                                    }
                                                                                               End Function).ToList
            End If
            ' The sequence count passed with the batch equals the number of rows sent.
            Dim lnSeqNo As Integer = LcBigList.Count
            lcParam.COMPANY_ID = _CCOMPID
            lcParam.USER_ID = _CUSERID
            lcParam.ClassName = "SAM00200Back.SAM00200Cls"
            lcParam.BigObject = LcBigList
            lcParam.UserParameters = UserParameters
            Dim result As String = loProcessClient.R_BatchProcess(lcParam, lnSeqNo)
            ' Once the batch is submitted, the popup is closed with OK on both this form and its
            ' owner.
            Me.DialogResult = DialogResult.OK
            CType(Me.FindForm().Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(DialogResult.OK)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
EndProcess:
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Closes the popup with Cancel on both this form and its owner, without sending anything.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        CType(Me.FindForm.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(DialogResult.Cancel)
    End Sub

    Private Sub btnTemplate_Click(sender As Object, e As EventArgs) Handles btnTemplate.Click
        Dim loEx As New R_Exception
        Try
            ' Writes the embedded Template_LOB bytes to the chosen .xls path as a blank template.
            svfd.InitialDirectory = My.Application.Info.DirectoryPath
            svfd.Filter = "Excel File (*.xls) |*.xls"
            Dim loResult As DialogResult = svfd.ShowDialog()
            ' Nothing is written when the dialog is cancelled or no file name is set.
            If loResult = DialogResult.OK AndAlso Not String.IsNullOrWhiteSpace(svfd.FileName) Then
                R_Utility.ConvertByteToFile(svfd.FileName, My.Resources.Template_LOB)
                R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(SAM00200FrontResources.Resources_Dummy_Class), "_Saved"))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

End Class
