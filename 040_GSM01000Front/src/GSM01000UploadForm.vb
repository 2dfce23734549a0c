' Lets a user pick an Excel workbook, reads rows from its Sheet1 into ExcelDTO records and submits
' them as a batch job with property, transaction and user parameters. The master form must call
' R_Init_From_Master first, because that supplies the company, user, transaction and property
' values the batch needs. Results arrive later through the ProcessComplete or ProcessError
' handlers attached to the batch client. On an error result, the form fetches the per-row error
' messages by the job's key GUID and shows them together.
Imports R_FrontEnd

Public Class GSM01000UploadForm
    Private Const cServiceName As String = "GSM1000Service/GSM1000Service.svc"
    Private Const cServiceNameStream As String = "GSM1000Service/GSM1000StreamingService.svc"
    Private lcCompId As String
    Private lcUserId As String
    Private lcLangId As Object = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName.Trim
    Private lcEncKey As Object = R_FrontEnd.R_GlobalVar.EncryptKey
    Private VAR_TRANSACTION_CODE As String
    Private GCPROPERTY_ID As String = ""

    Private Sub opfdDocument_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles opfdDocument.FileOk

        ' Only the text box keeps the chosen path, and the popup result handler reads the workbook
        ' from txtFile.Text, so editing the box by hand changes which file is imported.
        Me.txtFile.Text = opfdDocument.FileName

    End Sub


    Private Sub GSM1000UploadForm_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        Dim lres As GSM01000FrontResources.Resources_Dummy_Class = New GSM01000FrontResources.Resources_Dummy_Class
        ' CType throws if the master passes anything other than a GSM01030ParamDTO. The values
        ' copied below become user parameters of the batch.
        Dim poEntity As GSM01030ServiceRef.GSM01030ParamDTO = CType(poParameter, GSM01030ServiceRef.GSM01030ParamDTO)

        lcCompId = poEntity._cCompanyId
        lcUserId = poEntity._cUpdateBy
        VAR_TRANSACTION_CODE = poEntity._cTransactionCode
        GCPROPERTY_ID = poEntity._CPROPERTY_ID


    End Sub
    
    Private Sub btnSelectFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        With opfdDocument
            .InitialDirectory = My.Application.Info.DirectoryPath
            ' The .xls entry comes first, so the dialog opens filtered to .xls files and the user
            ' has to switch filters to see .xlsx workbooks. Picking a file raises FileOk, which
            ' fills txtFile.
            .Filter = "Excel Files (*.xls)|*.xls|" _
                    & "Excel Files (*.xlsx)|*.xlsx"
            .Title = "Open File"
            .ShowDialog()
        End With
    End Sub

    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As R_Common.eProcessResultMode)
        Dim loex As R_Common.R_Exception = New R_Common.R_Exception
        ' Only Success and Error are handled, so any other result mode shows no message.
        Select Case poProcessResultMode
            Case R_Common.eProcessResultMode.Success
                MsgBox("Process Complete", MsgBoxStyle.OkOnly, "Result")
            Case R_Common.eProcessResultMode.Error
                Dim lclient As R_FrontEnd.R_ProcessAndUploadClient = _
                New R_FrontEnd.R_ProcessAndUploadClient(Me.BgwDocument, Nothing, Nothing)

                Dim liCounter As Integer = 0
                Try
                    Dim Param As R_Common.R_UploadAndProcessKey
                    Param.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                    Param.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                    Param.KEY_GUID = pcKeyGuid
                    ' The error rows are looked up with the global company and user plus the job's
                    ' GUID. Each row is added under a running key "0", "1" and so on, with the
                    ' text "SeqNo message": for example, sequence 5 with message X gives "5 X".
                    Dim loErr As List(Of R_Common.R_ErrorStatusReturn) = lclient.R_GetErrorProcess(Param)
                    For Each lrdr As R_Common.R_ErrorStatusReturn In loErr
                        loex.Add(CStr(liCounter), lrdr.SeqNo.ToString + " " + lrdr.ErrorMessage)
                        liCounter += 1
                    Next
                Catch ex As Exception
                    ' If the lookup itself fails, its exception is shown in place of the row
                    ' errors, and the error message box below still appears.
                    loex.Add(ex)
                End Try

                If loex.Haserror Then
                    R_DisplayException(loex)
                End If

                MsgBox("Process Complete with Error Validation", MsgBoxStyle.OkOnly, "Error")
        End Select
    End Sub

    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loex As R_Common.R_Exception = New R_Common.R_Exception
        ' Errors are copied from the event argument into a local exception before display.
        If ex.Haserror Then
            For Each ler As R_Common.R_Error In ex.ErrorList
                loex.Add(ler)
            Next
        End If

        If loex.Haserror Then
            R_DisplayException(loex)
        End If
    End Sub
    
    Private Sub R_ReturnPopUp1_R_SetPopUpResult(ByRef poEntityResult As Object) Handles R_ReturnPopUp1.R_SetPopUpResult
        Dim loex As New R_Common.R_Exception

        Dim loDataSet As New DataSet
        Dim loExcelList As New List(Of GSM01000Common.ExcelDTO)

        Try
            ' With no file chosen, the PS018 resource error is shown and no batch is started.
            If String.IsNullOrEmpty(txtFile.Text) Then
                loex.Add(R_Common.R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS018"))
            Else
                Dim loUserParameter As New List(Of R_Common.R_KeyValue)
                Dim lclient As R_FrontEnd.R_ProcessAndUploadClient = _
                New R_FrontEnd.R_ProcessAndUploadClient(Me.BgwDocument, Nothing, Nothing)
                AddHandler lclient.ProcessError, New R_FrontEnd.R_ProcessAndUploadClient.ProcessErrorEventHandler(AddressOf ProcessError)
                AddHandler lclient.ProcessComplete, New R_FrontEnd.R_ProcessAndUploadClient.ProcessCompleteEventHandler(AddressOf ProcessComplete)
                Dim Param As DataTable
                ' The empty table gets the ExcelDTO columns and is named Sheet1, so the Excel
                ' reader has a target with matching name and columns to fill.
                Param = R_Common.R_Utility.R_Createtable(Of GSM01000Common.ExcelDTO)(Nothing)
                Param.TableName = "Sheet1"
                loDataSet.Tables.Clear()
                loDataSet.Tables.Add(Param)
                ' Reads the range from B2 through column E of Sheet1. The rows are then converted
                ' into ExcelDTO records.
                loDataSet = R_Common.R_Excel.R_ReadFromExcel(txtFile.Text, loDataSet, New String() {"Sheet1"}, "B2:E", True)
                Param = loDataSet.Tables("Sheet1")
                loExcelList = CType(R_Common.R_Utility.R_ConvertTo(Of GSM01000Common.ExcelDTO)(Param), List(Of GSM01000Common.ExcelDTO))
                Dim loListData As List(Of GSM01000Common.ExcelDTO) = loExcelList
                Dim loRtn As R_Common.R_KeyValue
                loRtn.Key = "cPropertyId"
                loRtn.Value = GCPROPERTY_ID
                loUserParameter.Add(loRtn)

                loRtn.Key = "cTransactionCode"
                loRtn.Value = VAR_TRANSACTION_CODE
                loUserParameter.Add(loRtn)

                loRtn.Key = "cUpdateBy"
                loRtn.Value = lcUserId
                loUserParameter.Add(loRtn)

                loRtn.Key = "dUpdateDate"
                loRtn.Value = Date.Today
                loUserParameter.Add(loRtn)
                ' When the sheet has no rows, Exit Try skips the batch without showing any
                ' message.
                If loListData.Count = 0 Then Exit Try

                Dim Param2 As R_Common.R_BatchParameter
                Param2.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                Param2.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                Param2.ClassName = "GSM01000Back.GSM01030Cls"
                Param2.BigObject = loListData
                Param2.UserParameters = loUserParameter
                ' The batch is submitted together with the row count. Its outcome arrives
                ' asynchronously through the handlers attached above.
                Dim pcKey As String = lclient.R_BatchProcess(Param2, loExcelList.Count)
            End If

        Catch ex As Exception
            loex.Add(ex)
        End Try

        If loex.Haserror Then
            R_DisplayException(loex)
        End If
    End Sub

End Class
