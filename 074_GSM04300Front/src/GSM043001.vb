' Imports product rows from an Excel workbook and submits them as a batch job. When the form is
' opened from its master, GetJrnCat loads journal groups and categories from a streaming service
' into two lookup lists. Import reads the chosen workbook, looks up each row's group, category and
' sub-category descriptions in those lists, and binds the rows to the grid. Process turns the grid
' rows into common DTOs and hands them to a batch client, whose ProcessComplete and ProcessError
' callbacks reset the buttons and report the outcome. Import therefore depends on the lookup lists
' having been loaded first.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports GSM04300Common
Imports GSM04300Front.GSM04300StreamServiceRef
Imports System.ComponentModel
Imports Telerik.WinControls.UI
Public Class GSM043001
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Relative address of the streaming service, passed to the service client wrapper in
    ''' GetJrnCat.
    ''' </summary>
    Const cStreamingService As String = "GSM04300Service/GSM04300StreamingService/GSM04300StreamingService.svc"
    ''' <summary>
    ''' Journal group lookup, replaced by GetJrnCat and read by btnImport_Click to fill
    ''' CJRNGRP_NAME. It starts empty, so if loading fails every group lookup yields Nothing.
    ''' </summary>
    Private loList As List(Of GSM04300StreamDTO) = New List(Of GSM04300StreamDTO)
    ''' <summary>
    ''' Category lookup holding both categories and sub-categories, told apart by CCATEGORY_TYPE "C"
    ''' or "S".
    ''' </summary>
    Private loList1 As List(Of GSM04300StreamDTO) = New List(Of GSM04300StreamDTO)

    ''' <summary>
    ''' Produces its result by replacing loList and loList1 rather than through a return value.
    ''' Errors are collected and displayed on this form instead of being thrown to the caller.
    ''' </summary>
    Private Function GetJrnCat(ByVal poParam As Object) As List(Of GSM04300StreamDTO)

        Dim loEx As R_Exception
        Dim loRtn As List(Of GSM04300StreamDTO)
        Dim lcMsg As String
        Dim loDisplayMessage As String
        Dim loCls As GSM04300StreamingServiceClient
        Dim loResult As List(Of GSM04300StreamDTO)
        Dim loTempResult As List(Of GSM04300StreamDTO)
        Dim loMsg As System.ServiceModel.Channels.Message
        Dim loStream As IEnumerable(Of Byte())

        ' A stream-type client is required because the service answers with a raw message that is
        ' read as byte chunks below.
        loCls = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300StreamingService, GSM04300StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.Stream, cStreamingService)

        loResult = New List(Of GSM04300StreamDTO)
        loTempResult = New List(Of GSM04300StreamDTO)

        loEx = New R_Exception()

        Try
            ' The company id travels in the streaming context rather than as a call argument, so
            ' it has to be set before GetJrnCat is invoked.
            R_Utility.R_SetStreamingContext("cCompanyId", poParam.cCompanyId)
            loMsg = loCls.GetJrnCat()
            ' The message body is read as a sequence of byte arrays, which R_CombineData then
            ' turns back into DTOs.
            loStream = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)
            loResult = R_Utility.R_CombineData(Of GSM04300StreamDTO)(loStream)
            ' The loop stops at the first Nothing. Each item adds a copy holding only Journal and
            ' Category, then the item itself. For example, items A and B give [A', A, B', B], so
            ' index 0 carries A's lists.
            For Each x In loResult
                If x IsNot Nothing Then
                    loTempResult.Add(New GSM04300StreamDTO With {.Journal = x.Journal, .Category = x.Category})
                    loTempResult.Add(x)
                Else
                    Exit For
                End If
            Next
            Dim dtoResult As GSM04300StreamDTO
            ' If the service returns no items, or the first is Nothing, dtoResult is Nothing. The
            ' exception raised on the next line is then displayed, and both lookup lists keep
            ' their previous contents.
            dtoResult = loTempResult.FirstOrDefault
            loList = dtoResult.Journal.ToList
            loList1 = dtoResult.Category.ToList

        Catch ex As System.ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed in Finally on both success and failure, unless it is already
            ' Closed.
            If loCls IsNot Nothing Then
                If loCls.State <> ServiceModel.CommunicationState.Closed Then
                    loCls.Close()
                End If
                loCls = Nothing
            End If
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Function

    ''' <summary>
    ''' The owner always receives OK on close, whatever the import outcome. Owner must be an
    ''' R_FormBase for the cast to succeed.
    ''' </summary>
    Private Sub GSM043001_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        CType(Me.Owner, R_FormBase).R_SetPopUpResult(Windows.Forms.DialogResult.OK)

    End Sub

    ''' <summary>
    ''' Loads the lookups, then keeps Process and Cancel disabled until an import fills the grid.
    ''' GetJrnCat displays its own errors, so only failures raised here are rethrown.
    ''' </summary>
    Private Sub GSM043001_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As R_Exception = New R_Exception
        Dim loDTO As New GSM04300RegularServiceRef.GSM04300DTO

        Try
            With loDTO
                .cCompanyId = R_GlobalVar.CompId
            End With

            Call GetJrnCat(loDTO)

            btnProcess.Enabled = False
            btnCancel.Enabled = False

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Fires only when the user confirms a file, so cancelling the dialog leaves the previous path
    ''' in place.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        txtFileName.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The dialog starts in the application folder and offers only .xls and .xlsx files.
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog1.Filter = "Excel File (*.xls;*.xlsx) |*.xls;*.xlsx"
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the file name, the description boxes and the grid but leaves the button states
    ''' unchanged.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        txtFileName.Text = ""
        txtJrnGrpDesc.Text = ""
        txtCatDesc.Text = ""
        txtSubCatDesc.Text = ""
        bsgvImport.Clear()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim loDs As DataSet
        Dim loDt As DataTable
        Dim loEx As R_Exception = New R_Exception
        Dim lcMessage As String
        Dim loListExcel As List(Of ExcelDTO) = New List(Of ExcelDTO)
        Dim loListGrid As List(Of GSM04300GridDTO)
        Dim loExcel As ExcelDTO
        Dim loEx2 As R_Exception = New R_Exception
        Dim loResult As List(Of GSM04300StreamDTO)
        Dim loGrid As GSM04300GridDTO

        loListGrid = New List(Of GSM04300GridDTO)
        Try
            loDs = New DataSet
            ' The table's columns come from ExcelDTO, and it is named Sheet1 so the reader can
            ' fill it by sheet name.
            loDt = R_Utility.R_Createtable(Of ExcelDTO)(Nothing)
            loDt.TableName = "Sheet1"
            loDs.Tables.Clear()
            loDs.Tables.Add(loDt)

            ' Reads columns A through F of Sheet1 into the prepared table.
            loDs = R_Common.R_Excel.R_ReadFromExcel(txtFileName.Text, loDs, New String() {"Sheet1"}, "A1:F", True)
            loDt = loDs.Tables("Sheet1")
            loListExcel = R_Common.R_Utility.R_ConvertTo(Of ExcelDTO)(loDt)

            ' Rows with no journal group code or no category ID are silently skipped. The
            ' sub-category is optional.
            For Each loExcel In loListExcel
                If loExcel.JournalGrpCd IsNot Nothing Then
                    ' Codes are compared after trimming both sides, so " J01 " in the sheet
                    ' matches a group whose code trims to "J01". An unmatched code leaves the name
                    ' as Nothing.
                    Dim lcJrnGrpDesc = (From D In loList Where D.CJRNGRP_CODE.Trim = loExcel.JournalGrpCd.Trim Select D.CJRNGRP_NAME).FirstOrDefault
                    Dim lcCatDesc As String = ""
                    Dim lcSubCatDesc As String = ""
                    If loExcel.CategoryID IsNot Nothing Then
                        ' Only entries of type "C" count as categories.
                        lcCatDesc = (From D In loList1 Where D.CCATEGORY_CODE.Trim = loExcel.CategoryID.Trim And D.CCATEGORY_TYPE.Trim = "C" Select D.CCATEGORY_DESC).FirstOrDefault
                        If loExcel.SubCategoryID IsNot Nothing Then
                            ' Only entries of type "S" count as sub-categories, so the same code
                            ' may resolve differently as a category and as a sub-category.
                            lcSubCatDesc = (From D In loList1 Where D.CCATEGORY_CODE.Trim = loExcel.SubCategoryID.Trim And D.CCATEGORY_TYPE.Trim = "S" Select D.CCATEGORY_DESC).FirstOrDefault

                            loListGrid.Add(New GSM04300GridDTO With {.CPRODUCT_ID = loExcel.ProductID,
                                                                     .CPRODUCT_NAME = loExcel.ProductName,
                                                                     .CJRNGRP_CODE = loExcel.JournalGrpCd,
                                                                     .CJRNGRP_NAME = lcJrnGrpDesc,
                                                                     .CUNIT1 = loExcel.Unit1,
                                                                     .CCATEGORY_CODE = loExcel.CategoryID,
                                                                     .CCATEGORY_DESC = lcCatDesc,
                                                                     .CSCATEGORY_CODE = loExcel.SubCategoryID,
                                                                     .CSCATEGORY_DESC = lcSubCatDesc})
                        Else
                            ' Without a sub-category, both its code and its description are stored
                            ' as empty strings rather than Nothing.
                            loListGrid.Add(New GSM04300GridDTO With {.CPRODUCT_ID = loExcel.ProductID,
                                                                     .CPRODUCT_NAME = loExcel.ProductName,
                                                                     .CJRNGRP_CODE = loExcel.JournalGrpCd,
                                                                     .CJRNGRP_NAME = lcJrnGrpDesc,
                                                                     .CUNIT1 = loExcel.Unit1,
                                                                     .CCATEGORY_CODE = loExcel.CategoryID,
                                                                     .CCATEGORY_DESC = lcCatDesc,
                                                                     .CSCATEGORY_CODE = "",
                                                                     .CSCATEGORY_DESC = ""})
                        End If
                    End If
                End If
            Next
            ' Process and Cancel are enabled after binding even when no row qualified. If an
            ' exception occurs earlier, these lines are skipped and the buttons stay disabled.
            bsgvImport.DataSource = loListGrid
            btnProcess.Enabled = True
            btnCancel.Enabled = True

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As System.Exception
            loEx.Add(ex)
        Finally
            If loEx.Haserror Then
                Me.R_DisplayException(loEx)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Disables the buttons, copies only the codes (not the descriptions) from the grid rows into
    ''' common DTOs, and submits them through the batch client. Completion and errors arrive later
    ''' through ProcessComplete and ProcessError.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Dim loEx As R_Exception = New R_Exception
        Dim loParam As R_BatchParameter
        Dim lcKey As String
        Dim lcMessage As String
        Dim loUserParam As List(Of R_KeyValue) = New List(Of R_KeyValue)
        Dim loKeyValueParam As R_KeyValue
        Dim loEx2 As R_Exception
        Dim Process As GSM04300Common.GSM04300CommonDTO
        Dim loBatchCls As R_ProcessAndUploadClient
        Dim ListProcess As List(Of GSM04300Common.GSM04300CommonDTO)

        loKeyValueParam = New R_KeyValue
        loEx2 = New R_Exception()
        ListProcess = New List(Of GSM04300Common.GSM04300CommonDTO)

        Try
            btnProcess.Enabled = False
            btnCancel.Enabled = False

            loBatchCls = New R_ProcessAndUploadClient(bgwGSM04300, Nothing, Nothing)
            AddHandler loBatchCls.ProcessError, AddressOf ProcessError
            AddHandler loBatchCls.ProcessComplete, AddressOf ProcessComplete
            If gvImport.Rows.Count > 0 Then
                For Each poClsProperty As GSM04300Common.GSM04300GridDTO In bsgvImport.DataSource

                    ListProcess.Add(New GSM04300CommonDTO With {.CPRODUCT_ID = poClsProperty.CPRODUCT_ID,
                                                         .CPRODUCT_NAME = poClsProperty.CPRODUCT_NAME,
                                                         .CUNIT1 = poClsProperty.CUNIT1,
                                                         .CJRNGRP_CODE = poClsProperty.CJRNGRP_CODE,
                                                         .CCATEGORY_CODE = poClsProperty.CCATEGORY_CODE,
                                                         .CSCATEGORY_CODE = poClsProperty.CSCATEGORY_CODE
                                                         })

                Next
            End If

            loParam.COMPANY_ID = R_GlobalVar.CompId
            loParam.USER_ID = R_GlobalVar.UserId
            ' Names the back-end class that will process the uploaded list, so it must match that
            ' class's full name.
            loParam.ClassName = "GSM04300Back.GSM04300Cls"
            loParam.BigObject = ListProcess
            loParam.UserParameters = loUserParam
            ' The count passed is at least 1: 0 rows gives 1, and 25 rows gives 25. The call
            ' returns the batch key.
            lcKey = loBatchCls.R_BatchProcess(loParam, CType(IIf(ListProcess.Count <> 0, ListProcess.Count, 1), Integer))

            btnProcess.Enabled = False
            btnCancel.Enabled = False

            loBatchCls = New R_ProcessAndUploadClient(bgwGSM04300, Nothing, Nothing)
            AddHandler loBatchCls.ProcessError, AddressOf ProcessError
            AddHandler loBatchCls.ProcessComplete, AddressOf ProcessComplete

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Called by the batch client when a job ends. Result modes other than Success and ErrorProcess
    ''' are ignored.
    ''' </summary>
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As R_Common.eProcessResultMode)
        Dim loProcess As R_ProcessAndUploadClient
        Dim loKEy As R_Common.R_UploadAndProcessKey
        Dim loResult As List(Of R_ErrorStatusReturn)
        Dim loEx As R_Exception = New R_Exception

        Select Case poProcessResultMode
            Case R_Common.eProcessResultMode.Success
                btnProcess.Enabled = False
                btnCancel.Enabled = False
                ' Both the text and the caption come from the "_complete" and "_message" resource
                ' keys.
                R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_complete", Nothing, ""), R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), "_message", Nothing, ""))
                bsgvImport.Clear()
                txtJrnGrpDesc.Text = ""
                txtCatDesc.Text = ""
                txtSubCatDesc.Text = ""
            Case R_Common.eProcessResultMode.ErrorProcess
                Try
                    ' Only Process is re-enabled, so the same grid can be submitted again. Cancel
                    ' stays as it was.
                    btnProcess.Enabled = True
                    loKEy.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                    loKEy.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                    loKEy.KEY_GUID = pcKeyGuid

                    loProcess = New R_ProcessAndUploadClient(bgwGSM04300, Nothing, Nothing)

                    ' The per-row errors are fetched using the company, the user and the job's key
                    ' GUID.
                    loResult = loProcess.R_GetErrorProcess(loKEy)

                    For Each loResultTemp In loResult
                        ' Each error is keyed by its sequence number so the user can match it to a
                        ' submitted row.
                        loEx.Add(loResultTemp.SeqNo.ToString, loResultTemp.ErrorMessage)
                    Next

                Catch ex As Exception
                    loEx.Add(ex)
                End Try

                If loEx.Haserror Then
                    Me.R_DisplayException(loEx)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Re-enables both buttons so the user can retry or clear. The error is shown only if it
    ''' actually carries errors.
    ''' </summary>
    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loEx As New R_Common.R_Exception

        btnProcess.Enabled = True
        btnCancel.Enabled = True
        If ex.Haserror Then
            loEx.Add(ex)
        End If

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the three description boxes in step with the selected grid row. Any failure while
    ''' reading the current row is displayed instead of being thrown.
    ''' </summary>
    Private Sub gvImport_CurrentRowChanged(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles gvImport.CurrentRowChanged
        Dim loEx As R_Exception = New R_Exception
        Try
            txtJrnGrpDesc.Text = bsgvImport.Current.CJRNGRP_NAME
            txtCatDesc.Text = bsgvImport.Current.CCATEGORY_DESC
            txtSubCatDesc.Text = bsgvImport.Current.CSCATEGORY_DESC
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub
End Class
