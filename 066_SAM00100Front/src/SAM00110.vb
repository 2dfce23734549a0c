' Loads currency rows from an Excel file into a grid and sends them to the back end as a batch
' upload process. btnLoad reads the file into a typed table and converts it to DTOs. For each row
' it stores the result of the service's checkCurr in LFLAG, and flagged rows are painted red. When
' the grid's save batch fires, flagged rows are dropped unless overwrite is checked, and the rest
' go through R_ProcessAndUploadClient. ProcessComplete and ProcessError report the outcome. The
' user and company IDs captured in R_Init_From_Master must be set before the batch or error lookup
' runs.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI

Public Class SAM00110

    ''' <summary>
    ''' Relative endpoint that btnLoad passes to R_GetServiceClient to build the regular service
    ''' proxy.
    ''' </summary>
    Dim C_ServiceName As String = "SAM00100Service/SAM00100Service.svc"
    Dim C_ServiceNameStream As String = "SAM00100Service/SAM00100StreamingService/SAM00100StreamingService.svc"

    ''' <summary>
    ''' Callback for the upload client's ProcessComplete event. NoError shows a message and
    ''' PartialFinish fetches the failed rows for this process key and throws them together. Any
    ''' other mode does nothing.
    ''' </summary>
    Private Sub ProcessComplete(ByVal pcKeyGuid As String, ByVal poProcessResultMode As eProcessResultMode)
        Select Case poProcessResultMode
            Case eProcessResultMode.NoError
                MsgBox("Process Complete")

            Case eProcessResultMode.PartialFinish
                Dim lcExeption As New R_Exception
                Dim loResult As R_Exception = New R_Exception()

                ' This client only queries errors, so it gets no progress bar or label.
                Dim loClientProxy As New R_ProcessAndUploadClient(bw, Nothing, Nothing)
                Dim loKeyDataAPI As New R_UploadAndProcessKey
                Dim loError As R_ErrorStatusReturn
                Dim llRtn As List(Of R_ErrorStatusReturn)

                Try
                    loKeyDataAPI.COMPANY_ID = _CCOMPID
                    loKeyDataAPI.USER_ID = _CUSERID
                    loKeyDataAPI.KEY_GUID = pcKeyGuid
                    llRtn = loClientProxy.R_GetErrorProcess(loKeyDataAPI)

                    ' Each failed row is keyed by its sequence number, so SeqNo 3 becomes key "3"
                    ' with that row's message.
                    For Each loError In llRtn
                        loResult.Add(loError.SeqNo.ToString, loError.ErrorMessage)
                    Next
                Catch ex As Exception
                    lcExeption.Add(ex)
                End Try

                ' A failure of the lookup itself is merged in, so it is thrown along with any row
                ' errors already gathered.
                If lcExeption.Haserror = True Then
                    loResult.Add(lcExeption)
                End If
                loResult.ThrowExceptionIfErrors()
        End Select
    End Sub

    ''' <summary>
    ''' Callback for the upload client's ProcessError event; it rethrows the reported exception only
    ''' when it holds errors.
    ''' </summary>
    Private Sub ProcessError(ByVal pcKeyGuid As String, ByVal ex As R_Common.R_Exception)
        Dim lcResult As R_Exception = New R_Exception

        If ex.Haserror Then
            lcResult.Add(ex)
        End If

        lcResult.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Adds LFLAG, the checkCurr result for the row, to the shared DTO. LFLAG drives the red
    ''' highlight and the overwrite filter.
    ''' </summary>
    <Serializable()> _
    Public Class SAM00100ExcelProcessDTO
        Inherits SAM00100Common.SAM00100ExcelDTO
        Public Property LFLAG As Boolean
    End Class

    ''' <summary>
    ''' Set on init and used both in the batch parameters and in the key for the error lookup.
    ''' </summary>
    Private _CUSERID As String
    Private _CCOMPID As String

    Private Sub SAM00110_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        _CUSERID = R_FrontEnd.R_GlobalVar.UserId
        _CCOMPID = R_FrontEnd.R_GlobalVar.CompId

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        opfd.InitialDirectory = My.Application.Info.DirectoryPath
        ' Only .xls files match this filter.
        opfd.Filter = "Excel File (*.xls) |*.xls"
        opfd.ShowDialog()
    End Sub

    Private Sub opfd_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles opfd.FileOk
        txtPath.Text = opfd.FileName
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim lcproxy As SAM00100Front.SAM0100ServiceRef.SAM00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM00100Front.SAM0100ServiceRef.ISAM00100Service, SAM00100Front.SAM0100ServiceRef.SAM00100ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        Dim lcResult As R_Exception = New R_Exception
        Dim loExcel As New DataSet
        Dim loCurrRes As New List(Of SAM00110.SAM00100ExcelProcessDTO)
        Dim lodt As DataTable
        Dim loResult As List(Of SAM00110.SAM00100ExcelProcessDTO)
        Dim loC As SAM00110.SAM00100ExcelProcessDTO
        Dim loTemp As GridViewRowInfo
        Dim i As Integer
        Try
            If validate() = False Then
                GoTo link_exit
            End If

            ' An empty table shaped from the DTO's properties gives R_ReadFromExcel columns to
            ' fill. LFLAG defaults to False so rows added without it hold False rather than
            ' DBNull.
            lodt = R_Utility.R_Createtable(Of SAM00110.SAM00100ExcelProcessDTO)(Nothing)
            lodt.TableName = "Currency"
            lodt.Columns("LFLAG").DefaultValue = False
            loExcel.Tables.Add(lodt)

            loExcel = R_Excel.R_ReadFromExcel(txtPath.Text, loExcel, Nothing, "", True)

            ' Only the first table of the returned set is converted.
            lodt = loExcel.Tables(0)
            loResult = R_Utility.R_ConvertTo(Of SAM00110.SAM00100ExcelProcessDTO)(lodt).ToList()

            For Each loC In loResult
                ' This makes one service call per Excel row to fill LFLAG.
                loCurrRes.Add(New SAM00110.SAM00100ExcelProcessDTO With {.CCURRENCY_CODE = loC.CCURRENCY_CODE, _
                                                                         .CCURRENCY_NAME = loC.CCURRENCY_NAME, _
                                                                         .LFLAG = lcproxy.checkCurr(loC.CCURRENCY_CODE)})
            Next

            bsGvCurr.DataSource = loCurrRes

            ' Highlighting runs after binding, because the grid rows exist only once bsGvCurr has
            ' its data source.
            For Each loTemp In gvCurr.Rows
                If CBool(loTemp.Cells("LFLAG").Value) Then
                    For i = 0 To loTemp.Cells.Count - 1
                        loTemp.Cells(i).Style.ForeColor = Color.Red
                    Next
                End If
            Next
            lcproxy.Close()
        Catch ex As Exception
            lcResult.Add(ex)
        Finally
            ' Abort in Finally runs on both paths, so the proxy is released even when an exception
            ' skipped Close.
            lcproxy.Abort()
        End Try
        'Check if Error is Detected
link_exit:
        If lcResult.Haserror Then
            R_DisplayException(lcResult)
        End If
    End Sub

    Private Sub gvCurr_R_ServiceSaveBatch(ByVal poEntityCollection As Object) Handles gvCurr.R_ServiceSaveBatch
        Dim lcResult As R_Exception = New R_Exception
        Dim lcClientProxy As R_ProcessAndUploadClient
        Dim lcKeyValue As R_KeyValue
        Dim lcListKeyValue As List(Of R_KeyValue) = New List(Of R_KeyValue)
        Dim lcProcessID As String
        Dim lclistdata As List(Of SAM00100Common.SAM00100ExcelDTO)
        Dim lcParam As R_BatchParameter
        Dim lcTotalEntities As Integer

        Try
            If bsGvCurr.List.Count = 0 Then
                lcResult.Add("", "Please load data!")
                GoTo link_exit
            End If
            ' The same lcKeyValue is filled and added twice, so the list holds USERID and then
            ' DDATE.
            lcKeyValue.Key = "USERID"
            lcKeyValue.Value = _CUSERID
            lcListKeyValue.Add(lcKeyValue)

            lcKeyValue.Key = "DDATE"
            lcKeyValue.Value = Date.Now
            lcListKeyValue.Add(lcKeyValue)

            lcClientProxy = New R_ProcessAndUploadClient(bw, progBar, lblProcess)
            AddHandler lcClientProxy.ProcessError, AddressOf ProcessError
            AddHandler lcClientProxy.ProcessComplete, AddressOf ProcessComplete

            'LFLAG
            If cbOverwrite.Checked = False Then
                ' Without overwrite, rows with LFLAG True are dropped; for example, 5 rows with 2
                ' flagged send 3. If every row is flagged, the method exits without starting a
                ' process and without an error.
                lclistdata = CType(poEntityCollection, List(Of SAM00110.SAM00100ExcelProcessDTO)).Where(Function(x) x.LFLAG = False).Select(Function(x) New SAM00100Common.SAM00100ExcelDTO With {.CCURRENCY_CODE = x.CCURRENCY_CODE, _
                                                                                                                                                                                                        .CCURRENCY_NAME = x.CCURRENCY_NAME}).ToList
                If lclistdata.Count = 0 Then
                    GoTo link_exit
                End If
            Else
                lclistdata = CType(poEntityCollection, List(Of SAM00110.SAM00100ExcelProcessDTO)).Select(Function(x) New SAM00100Common.SAM00100ExcelDTO With {.CCURRENCY_CODE = x.CCURRENCY_CODE, _
                                                                                                                                                               .CCURRENCY_NAME = x.CCURRENCY_NAME}).ToList
            End If

            ' The count of rows actually sent is passed to R_BatchProcess as the total.
            lcTotalEntities = lclistdata.Count

            lcParam.COMPANY_ID = _CCOMPID
            lcParam.USER_ID = _CUSERID
            ' Names the back-end class that runs the batch.
            lcParam.ClassName = "SAM00100Back.SAM00100Cls"
            lcParam.BigObject = lclistdata
            lcParam.UserParameters = lcListKeyValue
            lcProcessID = lcClientProxy.R_BatchProcess(lcParam, lcTotalEntities)

        Catch ex As Exception
            lcResult.Add(ex)
        End Try

link_exit:
        ' This throws only when something was added, for example "Please load data!" when the grid
        ' is empty.
        lcResult.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Before closing, this refreshes the owner's grid with an empty DTO, so Owner must be a
    ''' SAM00100 form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Dim fm As SAM00100 = CType(Me.Owner, SAM00100)
        fm.gvCurr.R_RefreshGrid(New SAM00100Front.SAM0100ServiceRef.SAM00100DTO())
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns False and displays PS001 itself when no path is entered. The caller only needs to
    ''' stop.
    ''' </summary>
    Private Function validate() As Boolean
        Dim lcresult As R_Exception = New R_Exception
        Dim llcreturn As Boolean

        Try
            llcreturn = String.IsNullOrEmpty(txtPath.Text)
            If llcreturn = True Then
                lcresult.Add("PS001", R_Utility.R_GetMessage(GetType(SAM00100FrontResources.Resources_Dummy_Class), "PS001", Nothing, ""))
            End If
        Catch ex As Exception
            lcresult.Add(ex)
        End Try

        If lcresult.Haserror Then
            R_DisplayException(lcresult)
            Return False
        End If
        Return True
    End Function

End Class
