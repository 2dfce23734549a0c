' Reads department rows from an Excel workbook the user picks, checks them, shows them in a grid,
' and sends them to the back end as a batch upload. The search button opens the file dialog, and
' its FileOk handler puts the path in txtSearch and enables the browse button. Browsing calls
' getDataExcel, which reads the Departments sheet, maps each row to GSM00500ExcelDTO and stops at
' the first invalid row, then refreshes the grid. Processing checks CheckLoad, asks for
' confirmation and starts the batch with goUploadData; the ProcessError and ProcessComplete
' callbacks turn the controls back on. Closing the form reloads the owner's tree.
Imports R_Common
Imports System.ComponentModel
Imports R_FrontEnd
Imports GSM00500Common
Imports System.IO
Imports System.Globalization
Imports GSM00500FrontResources
Imports Telerik.WinControls.UI

Public Class GSM00520
    Inherits R_FrontEnd.R_FormBase
#Region " Private Const "
    ''' <summary>
    ''' The streaming endpoint is used only by the grid's list handler; the plain endpoint is used
    ''' only for CheckLoad when processing.
    ''' </summary>
    Private Const cServiceNameStream As String = "GSM00500Service/GSM00500StreamingService.svc"
    Private Const cServiceName As String = "GSM00500Service/GSM00500Service.svc"
#End Region

#Region " Private Var "
    ''' <summary>
    ''' Filled in R_Init_From_Master; lcCompId is stamped onto every mapped row as cCompanyId.
    ''' </summary>
    Private lcCompId, lcUserId As String
    Private lcLang As String
#End Region

    ''' <summary>
    ''' Holds the mapped list from the last read that passed validation; btnBrowse replaces it only
    ''' when rows came back.
    ''' </summary>
    Public goTemp As New List(Of GSM00500ExcelDTO)
    ''' <summary>
    ''' Holds the raw sheet rows from the last read. These rows, not the mapped list, become the
    ''' batch BigObject. The list is reset to empty whenever a read fails validation, so a rejected
    ''' file leaves nothing to upload.
    ''' </summary>
    Dim goUploadData As New List(Of ExcelDTO)

    ''' <summary>
    ''' Captured when the form object is created and used as the company and user keys when fetching
    ''' process errors.
    ''' </summary>
    Dim _COID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim _USRID As String = R_FrontEnd.R_GlobalVar.UserId
    ''' <summary>
    ''' Stays empty until R_Init_From_Master runs. It is passed to CheckLoad, copied onto every
    ''' mapped row and sent as the cPropertyId batch parameter.
    ''' </summary>
    Dim GCPROPERTY_ID As String = ""

    ''' <summary>
    ''' poParameter is typed Object, so _CPROPERTY_ID and _cCompanyId are resolved late-bound at run
    ''' time; a parameter without them throws here. For example, property P01 and company ABC
    ''' display as "P01 - ABC".
    ''' </summary>
    Private Sub GSM00510_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        GCPROPERTY_ID = poParameter._CPROPERTY_ID
        lcCompId = R_FrontEnd.R_GlobalVar.CompId
        lcUserId = R_FrontEnd.R_GlobalVar.UserId
        lcLang = Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName

        txtCompId.Text = poParameter._CPROPERTY_ID + " - " + poParameter._cCompanyId

        Me.btnSearch.Select()


    End Sub

    ''' <summary>
    ''' Only shows the dialog and ignores its result; the chosen path reaches txtSearch through
    ''' opfd_FileOk, which fires only when the user confirms a file.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim loEx As New R_Exception

        Try

            Me.opfd.Title = "Open File"
            opfd.InitialDirectory = My.Application.Info.DirectoryPath
            opfd.Filter = "Excel|*.xls|Excel 2010|*.xlsx"

            opfd.FileName = ""
            opfd.ShowDialog()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If

    End Sub

    ''' <summary>
    ''' Needs a path in txtSearch (PS099 otherwise). A non-empty read replaces goTemp and refreshes
    ''' the grid, which then fills itself through gvGrid_R_ServiceGetListRecord.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim loEx As New R_Exception
        Dim loTemp As New List(Of GSM00500ExcelDTO)
        Try
            If String.IsNullOrWhiteSpace(txtSearch.Text) Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS099", Nothing, ""))
            Else
                ' getDataExcel shows its own validation error and then returns no rows.
                ' An empty list here means the sheet gave no rows, a row was invalid or the read failed.
                loTemp = getDataExcel()
                If loTemp.Count < 1 Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSEMPTY", Nothing, ""))
                Else
                    goTemp = loTemp
                    gvList.R_RefreshGrid(loTemp)
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Builds an empty ExcelDTO-shaped table, fills it from the workbook, converts it back to
    ''' ExcelDTO rows, maps them to GSM00500ExcelDTO and validates every row. On any error it
    ''' displays the error and returns an empty list.
    ''' </summary>
    Private Function getDataExcel() As List(Of GSM00500ExcelDTO)
        Dim ds As New DataSet
        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM00500ExcelDTO)
        Try
            Dim loTempDataset As DataSet
            Dim loTempResult As List(Of ExcelDTO)

            Dim loTempTable As DataTable
            loTempDataset = New DataSet

            ' The table is named Departments to match the sheet name passed to R_ReadFromExcel;
            ' its columns come from the ExcelDTO properties.
            loTempTable = R_Utility.R_Createtable(Of ExcelDTO)(Nothing)
            loTempTable.TableName = "Departments"
            loTempDataset.Tables.Clear()
            loTempDataset.Tables.Add(loTempTable)

            ' Reads columns A through H starting at row 1, with no last row given.
            loTempDataset = R_Excel.R_ReadFromExcel(txtSearch.Text, loTempDataset, {"Departments"}, "A1:H", True)
            loTempTable = loTempDataset.Tables("Departments")


            loTempResult = R_Utility.R_ConvertTo(Of ExcelDTO)(loTempTable)
            goUploadData = loTempResult
            ' Both tests must hold because of And: one row with eight columns passes. So does zero
            ' rows with eight columns, which gives an empty list that btnBrowse then reports as
            ' PSEMPTY.
            If loTempResult.Count < 2 And loTempTable.Columns.Count < 2 Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSEMPTY", Nothing, ""))
                Exit Try
            End If

            ' Copies each sheet field to its DTO counterpart and adds the company and property
            ' ids, which the sheet does not carry.
            loResult = loTempResult.Select(Function(x)
                                               Dim loTempResult2 As New GSM00500ExcelDTO
                                               loTempResult2.cCompanyId = lcCompId
                                               loTempResult2.CPROPERTY_ID = GCPROPERTY_ID
                                               loTempResult2.cParentDeptCode = x.ParentDepartment
                                               loTempResult2.iDeptLevel = x.DepartmentLevel
                                               loTempResult2.cDeptCode = x.DepartmentCode
                                               loTempResult2.cDeptName = x.DepartmentName
                                               loTempResult2.lEveryoneFlag = x.IsAvailableForEveryone
                                               loTempResult2.lActiveFlag = x.IsActive
                                               loTempResult2.cNonActiveDate = x.InactiveDate

                                               Return loTempResult2
                                           End Function).ToList()

            ' Validation stops at the first bad row. Exit Try skips the rest and reaches the error
            ' block, which throws away the whole list. If rows 1 to 3 are valid and row 4 has no
            ' name, PSDEPTNM is shown and no rows are returned.
            For Each laData In loResult

                If String.IsNullOrWhiteSpace(laData.cParentDeptCode) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSPARENTDEPTCD", Nothing, ""))
                    Exit Try
                End If
                If String.IsNullOrWhiteSpace(laData.cDeptCode) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSDEPTCD", Nothing, ""))
                    Exit Try
                End If
                If String.IsNullOrWhiteSpace(laData.cDeptName) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSDEPTNM", Nothing, ""))
                    Exit Try
                End If

                ' An inactive row must carry an inactive date; for an active row the date may be
                ' blank.
                If laData.lActiveFlag = False And String.IsNullOrWhiteSpace(laData.cNonActiveDate) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSNONACTIVEDT", Nothing, ""))
                    Exit Try
                End If
            Next

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Clearing bsGrid here keeps the grid from still showing rows from an earlier file after a
        ' failed read.
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
            loResult = New List(Of GSM00500ExcelDTO)
            goUploadData = New List(Of ExcelDTO)
            bsGrid.Clear()
        End If

        Return loResult
    End Function

    ''' <summary>
    ''' Rows whose lExist cell is True are drawn in red. The flag comes from the rows the grid gets
    ''' back from the streaming service.
    ''' </summary>
    Private Sub gvGrid_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles gvList.RowFormatting

        Dim tmpVal = e.RowElement.RowInfo.Cells("lExist").Value

        If tmpVal = True Then
            e.RowElement.ForeColor = Drawing.Color.Red
            e.RowElement.DrawFill = True
        End If

    End Sub

#Region " Active Document Process "
    ''' <summary>
    ''' Flattens each error and its details into one exception for display. It turns the controls
    ''' back on that btnProcess turned off when it started the batch.
    ''' </summary>
    Private Sub ProcessError(pcKeyGuid As String, ex As R_Exception)
        Dim loEx As R_Exception = New R_Exception

        If ex.Haserror Then

            For Each loErr As R_Error In ex.ErrorList
                loEx.Add(loErr.ErrNo, loErr.ErrDescp)

                If loErr.HasErrorDetail Then
                    For Each loErrDet As R_ErrorDetail In loErr.ErrorDetails
                        loEx.Add(loErrDet.ErrNo, loErrDet.ErrDescp)
                    Next
                End If

            Next
        End If

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)

            cbOverwrite.Enabled = True
            btnCancel.Enabled = True
            btnProcess.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns the controls back on first. A clean run shows ProcessComplete and closes the form,
    ''' which triggers the owner refresh in R_FormClosing. A run with warnings or errors fetches the
    ''' per-row errors for this key guid. Any other mode only turns the controls back on.
    ''' </summary>
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As eProcessResultMode)
        Dim loEx As R_Exception = New R_Exception

        cbOverwrite.Enabled = True
        btnCancel.Enabled = True
        btnProcess.Enabled = True

        Select Case poProcessResultMode
            Case eProcessResultMode.SimpleProcessCompleteWithoutWarningAndError
                R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class),
                                                             "ProcessComplete", Nothing, ""), "Message")

                Me.Close()
            Case eProcessResultMode.SimpleProcessCompleteWithWarningAndError
                ' A separate client used only to query the error list stored under pcKeyGuid.
                Dim loProcessAndUploadClient As New R_ProcessAndUploadClient(Me.bgw, Nothing, Nothing)
                Dim loParameter As R_UploadAndProcessKey
                Dim llResult As List(Of R_ErrorStatusReturn)

                Try

                    loParameter.COMPANY_ID = _COID
                    loParameter.USER_ID = _USRID
                    loParameter.KEY_GUID = pcKeyGuid

                    llResult = loProcessAndUploadClient.R_GetErrorProcess(loParameter)


                    For Each lr_Temp As R_ErrorStatusReturn In llResult
                        ' Each stored error uses its SeqNo as the error number, so the user can
                        ' tell which record failed.
                        loEx.Add(lr_Temp.SeqNo.ToString(), lr_Temp.ErrorMessage)
                    Next
                Catch ex As Exception
                    loEx.Add(ex)
                End Try

                If loEx.Haserror Then
                    R_DisplayException(loEx)

                    cbOverwrite.Enabled = True
                    btnCancel.Enabled = True
                    btnProcess.Enabled = True

                End If
        End Select

    End Sub

    ''' <summary>
    ''' sender is used late-bound for FileName. Clearing bsGrid drops the rows from any earlier file
    ''' as soon as a new one is chosen.
    ''' </summary>
    Private Sub opfd_FileOk(sender As Object, e As CancelEventArgs) Handles opfd.FileOk

        Dim loEx As New R_Exception

        Try

            txtSearch.Text = sender.FileName.ToString()
            bsGrid.Clear()

            If String.IsNullOrEmpty(txtSearch.Text) Then
                btnBrowse.Enabled = False
                txtSearch.Focus()
            Else
                btnBrowse.Enabled = True
                btnBrowse.Focus()
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        R_DisplayException(loEx)

    End Sub

    ''' <summary>
    ''' Keeps the browse button in step with a path that is typed or cleared by hand.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged

        If String.IsNullOrEmpty(txtSearch.Text) Then
            btnBrowse.Enabled = False
        Else
            btnBrowse.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The process button is enabled only while the grid reports that it has data.
    ''' </summary>
    Private Sub conGrid_R_SetHasData(plEnable As Boolean) Handles conGrid.R_SetHasData
        btnProcess.Enabled = plEnable
    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loRtn As Boolean

        Dim loService As GSM00500Front.GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500Front.GSM00500ServiceRef.IGSM00500Service, GSM00500Front.GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.ProxyClient, cServiceName)
        Dim loEx As New R_Exception
        Dim loProcessAndUploadEx As New R_Exception
        Dim loParam As List(Of R_KeyValue) = New List(Of R_KeyValue)

        Try

            ' A True result means an upload is not allowed for this property; PSCANNOTUPLOAD is
            ' shown and nothing is sent.
            loRtn = loService.CheckLoad(GCPROPERTY_ID)

            If loRtn = True Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCANNOTUPLOAD", Nothing, ""))
                Exit Try
            End If

            Dim loResult As MsgBoxResult = MsgBox(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_msgProcess", Nothing, ""), MsgBoxStyle.YesNo, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Message", Nothing, ""))

            If loResult = MsgBoxResult.Yes Then

                ' The variable is used without New, so R_KeyValue must be a structure. Each Add
                ' stores a copy, which is why one variable can be reused for all three parameters.
                Dim lcKeyValue As R_KeyValue

                lcKeyValue.Key = "lOverwrite"
                lcKeyValue.Value = cbOverwrite.Checked
                loParam.Add(lcKeyValue)

                lcKeyValue.Key = "encKey"
                lcKeyValue.Value = R_GlobalVar.EncryptKey
                loParam.Add(lcKeyValue)

                lcKeyValue.Key = "cPropertyId"
                lcKeyValue.Value = GCPROPERTY_ID
                loParam.Add(lcKeyValue)

                Dim loProcessAndUploadClient As New R_ProcessAndUploadClient(Me.bgw, Nothing, Nothing)
                AddHandler loProcessAndUploadClient.ProcessError, AddressOf ProcessError
                AddHandler loProcessAndUploadClient.ProcessComplete, AddressOf ProcessComplete

                Dim loProcessParam As R_BatchParameter
                Dim lcKeyGuid As String

                loProcessParam.COMPANY_ID = R_GlobalVar.CompId
                loProcessParam.USER_ID = R_GlobalVar.UserId

                loProcessParam.ClassName = "GSM00500Back.GSM00500Cls"

                ' The raw ExcelDTO rows are sent, not the mapped list, so the property id travels
                ' separately in the cPropertyId parameter.
                loProcessParam.BigObject = goUploadData
                loProcessParam.UserParameters = loParam

                lcKeyGuid = loProcessAndUploadClient.R_BatchProcess(loProcessParam, 6)

                ' The controls stay off while the batch runs; ProcessError or ProcessComplete
                ' turns them back on.
                cbOverwrite.Enabled = False
                btnCancel.Enabled = False
                btnProcess.Enabled = False
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                ' Closes the proxy in every outcome unless it is already closed.
                If (loService.State = ServiceModel.CommunicationState.Closed) = False Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)

            cbOverwrite.Enabled = True
            btnCancel.Enabled = True
            btnProcess.Enabled = True
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Serializes the entity the grid passes in to XML under the streaming key oList, calls
    ''' getDeptDB, reads the byte chunks and combines them into DTOs, stopping at the first Nothing
    ''' entry. Errors are collected and thrown only after Finally has closed the client, so the grid
    ''' still receives them.
    ''' </summary>
    Private Sub gvGrid_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvList.R_ServiceGetListRecord

        Dim loService As GSM00500Front.GSM00500StreamingServiceRef.GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500Front.GSM00500StreamingServiceRef.IGSM00500StreamingService,
                                                             GSM00500Front.GSM00500StreamingServiceRef.GSM00500StreamingServiceClient)(e_ServiceClientType.ProxyStreamingClient, cServiceNameStream)

        Dim loEx As R_Exception = New R_Exception

        Dim llresult As New List(Of GSM00500ExcelDTO)

        Try
            R_Utility.R_SetStreamingContext("oList", R_Utility.ObjectToXML(poEntity))

            Dim loReturnMessage = loService.getDeptDB()
            Dim lmResult As IEnumerable(Of Byte())
            lmResult = R_StreamUtility(Of Byte()).ReadFromMessage(loReturnMessage)
            Dim llSuppResult As List(Of GSM00500ExcelDTO)
            llSuppResult = R_Utility.R_CombineData(Of GSM00500ExcelDTO)(lmResult)

            For Each ln In llSuppResult
                If ln IsNot Nothing Then
                    llresult.Add(R_Utility.R_ConvertObjectToObject(Of GSM00500ExcelDTO, GSM00500ExcelDTO)(ln))
                Else
                    Exit For
                End If
            Next

            poListEntityResult = llresult

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' A typed fault carries the service's own error list, which is copied over whole
            ' instead of being wrapped.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If (loService.State = ServiceModel.CommunicationState.Closed) = False Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Closing also raises R_FormClosing, so cancelling still reloads the owner's tree.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Casts the owner to GSM00500, so an owner of any other type throws here. Reloads the owner's
    ''' tree on every close, whether or not a process ran.
    ''' </summary>
    Private Sub GSM00512_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        If Me.Owner IsNot Nothing Then

            Dim otemp As GSM00500
            otemp = CType(Me.Owner, GSM00500)

            otemp.getTree()
            otemp = Nothing
        End If
    End Sub

End Class
