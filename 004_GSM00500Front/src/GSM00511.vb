' Lets the user copy users from another department into a target department for one property, then
' refreshes the owning list screen on close. The master screen passes property, company, user and
' department values into R_Init_From_Master, which stores them in fields, fills the
' source-department combo and clears the grid. Choosing a source department reloads the user grid
' through gvUserCopyDept_R_ServiceGetListRecord, which reads streamed rows from the service.
' btnProcess_Click sends the ticked users as a batch job, and ProcessComplete or ProcessError
' report the outcome. Service parameters go through streaming context values set right before each
' parameterless service call.
Imports System.ServiceModel
Imports R_Common
Imports R_FrontEnd
Imports GSM00500Front.GSM00500StreamingServiceRef
Imports GSM00500Front.GSM00510ServiceRef

Public Class GSM00511

    ''' <summary>
    ''' Relative service paths given to R_GetServiceClient; both streaming reads use the first one.
    ''' </summary>
    Const cServiceNameStreaming As String = "GSM00500Service/GSM00500StreamingService.svc"
    Const cServiceNameUser As String = "GSM00500Service/GSM00510Service.svc"

    Dim lcCompId As String
    Dim lcUserid As String
    ''' <summary>
    ''' Read from the UI culture once, when the form is created.
    ''' </summary>
    Dim lcLang As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    Dim lcDeptCode As String
    ''' <summary>
    ''' Stays empty until R_Init_From_Master copies the property id from the master; every service
    ''' call and the batch keys read it.
    ''' </summary>
    Dim GCPROPERTY_ID As String = ""

    ''' <summary>
    ''' On closing, reloads the owner's gvUser grid for the target department, so users copied by
    ''' the batch appear there. CType throws if the owner is not a GSM00510.
    ''' </summary>
    Private Sub GSM00511_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing

        If (Me.Owner IsNot Nothing) Then
            Dim loMaster As GSM00510 = CType(Me.Owner, GSM00510)

            ' A blank department code means the form was never initialized, so there is nothing to
            ' refresh on the master.
            If Not String.IsNullOrWhiteSpace(txtDeptCode.Text) Then
                Dim loRowList As R_FrontEnd.R_RadGridView
                loRowList = CType(Me.Owner, GSM00510).gvUser
                Dim loResult As New GSM00510DTO

                loResult._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                loResult._CPROPERTY_ID = GCPROPERTY_ID
                loResult._cDeptCode = txtDeptCode.Text
                loRowList.R_RefreshGrid(loResult)
            End If

            loMaster = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The parameter is typed Object, so its members are bound late. A missing member fails at run
    ''' time and is collected into loEx, which is thrown only after the finally block has closed the
    ''' client.
    ''' </summary>
    Private Sub GSM00511_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim poStreamingService = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00500StreamingService, GSM00500StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.WCFClientProvider, cServiceNameStreaming)
        Dim loEx As New R_Common.R_Exception
        Try

            '--------------------------------------------- Pasing parameter from Master----------------------------------------------
            GCPROPERTY_ID = poParameter._CPROPERTY_ID
            ' GCPROPERTY_ID must be set before getCmbFromDept runs, because that method puts it in
            ' the streaming context.
            lcCompId = poParameter._cCompanyId
            lcUserid = poParameter._cUserId
            lcDeptCode = poParameter._cDeptCode
            txtDeptCode.Text = poParameter._cDeptCode
            txtDeptName.Text = poParameter._cDeptName
            getCmbFromDept(poParameter._cDeptCode)
            ' Clears any selection after the combo is filled. The change handler ignores an empty
            ' value, so no user list loads until the user picks a department.
            cmbFromDeptCode.SelectedIndex = -1
            cmbFromDeptCode.Focus()
            txtFromDeptName.Text = ""

            '----------------------------------------------- initialize-------------------------------------------------------------

            '-------------------To make sure no grid completely blank after initialized screen----------------------------------------
            bsGrid.Clear()

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If poStreamingService IsNot Nothing Then
                If poStreamingService.State <> CommunicationState.Closed Then
                    poStreamingService.Close()
                End If
                poStreamingService = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Fills bsCmbFromDept with the departments the service offers as copy sources for the given
    ''' target department. Codes and names are trimmed, and reading stops at the first Nothing
    ''' entry.
    ''' </summary>
    Private Sub getCmbFromDept(ByVal poParam As String)

        Dim DeptCodeFrom As List(Of GSM00500StreamingServiceRef.GSM00511DTO) = New List(Of GSM00500StreamingServiceRef.GSM00511DTO)

        Dim loService = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00500StreamingService, GSM00500StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.WCFStreamingClientProvider, cServiceNameStreaming)

        Dim loEx As New R_Common.R_Exception
        Dim loResult As List(Of GSM00500Common.GSM00511StreamingDTO)
        Try
            ' getCmbFromDept takes no arguments, so the property id and target department must be
            ' placed in the streaming context before the call.
            R_Common.R_Utility.R_SetStreamingContext("CPROPERTY_ID", GCPROPERTY_ID)
            R_Common.R_Utility.R_SetStreamingContext("cDeptCode", poParam)
            Dim stream = loService.getCmbFromDept()
            Dim Data = R_StreamUtility(Of Byte()).ReadFromMessage(stream)
            ' The streamed message is read as byte arrays and then combined into typed rows.
            loResult = R_Utility.R_CombineData(Of GSM00500Common.GSM00511StreamingDTO)(Data)

            For Each loData In loResult
                If loData IsNot Nothing Then
                    ' Trim fails on a null code or name. That exception is caught below and
                    ' rethrown after the client is closed.
                    DeptCodeFrom.Add(New GSM00500StreamingServiceRef.GSM00511DTO With {._cDeptCode = loData.cDeptCode.Trim,
                                                                                        ._cDeptName = loData.cDeptName.Trim})
                Else
                    Exit For
                End If
            Next
            bsCmbFromDept.DataSource = DeptCodeFrom
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the source department changes. It looks up the department name by trimmed code in
    ''' the combo's binding source and reloads the user grid for the target and source pair.
    ''' </summary>
    Private Sub cmbFromDeptCode_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbFromDeptCode.SelectedIndexChanged
        If Not String.IsNullOrWhiteSpace(cmbFromDeptCode.SelectedValue) Then
            If bsCmbFromDept.Current IsNot Nothing Then
                Dim llist As List(Of String) = (From A As GSM00500Front.GSM00500StreamingServiceRef.GSM00511DTO In bsCmbFromDept
                                                Where A._cDeptCode.Trim = cmbFromDeptCode.SelectedValue.ToString.Trim
                                                Select A._cDeptName).ToList()
                ' FirstOrDefault gives Nothing when no code matches, which blanks the name box.
                txtFromDeptName.Text = llist.FirstOrDefault()
            End If
            ' This DTO reaches gvUserCopyDept_R_ServiceGetListRecord as poEntity. It carries the
            ' target code from txtDeptCode and the chosen code as _cFromDeptCode.
            gvUserCopyDept.R_RefreshGrid(New GSM00500StreamingServiceRef.GSM00511DTO With {._cCompanyId = R_FrontEnd.R_GlobalVar.CompId,
                                                               ._CPROPERTY_ID = GCPROPERTY_ID,
                                                               ._cDeptCode = txtDeptCode.Text,
                                                               ._cFromDeptCode = cmbFromDeptCode.SelectedValue.ToString.Trim})
        End If
    End Sub

    ''' <summary>
    ''' Grid load callback. It streams the users of the source department and maps each one to a row
    ''' with its selection and exists flags. The result is returned through poListEntityResult.
    ''' </summary>
    Private Sub gvUserCopyDept_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvUserCopyDept.R_ServiceGetListRecord
        Dim poStreamingService = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00500StreamingService, GSM00500StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.WCFStreamingClientProvider, cServiceNameStreaming)
        Dim loTblancesEntity As GSM00500StreamingServiceRef.GSM00511DTO
        loTblancesEntity = CType(poEntity, GSM00500StreamingServiceRef.GSM00511DTO)
        Dim loEx As New R_Exception
        Dim loRtnList As New List(Of GSM00500StreamingServiceRef.GSM00511DTO)
        Dim loResult As List(Of GSM00500Common.GSM00511StreamingDTO)

        Try

            R_Common.R_Utility.R_SetStreamingContext("CPROPERTY_ID", GCPROPERTY_ID)
            R_Utility.R_SetStreamingContext("cDeptCode", loTblancesEntity._cDeptCode)
            R_Utility.R_SetStreamingContext("cFromDeptCode", loTblancesEntity._cFromDeptCode)

            ' Reads the three context values set just above, so they must be set first.
            Dim loStream = poStreamingService.getListUserCopyDepartment()

            Dim loData = R_StreamUtility(Of Byte()).ReadFromMessage(loStream)
            loResult = R_Utility.R_CombineData(Of GSM00500Common.GSM00511StreamingDTO)(loData)

            Dim Start As Integer = 1
            For Each loDatum In loResult
                If loDatum IsNot Nothing Then
                    loRtnList.Add(New GSM00500StreamingServiceRef.GSM00511DTO With {._cUserId = loDatum.cUserId,
                                                        ._cUserName = loDatum.cUserName,
                                                        ._lSelected = loDatum.lSelected,
                                                        ._lExist = loDatum.lExist})
                    Start += 1
                Else
                    Exit For
                End If
            Next
            poListEntityResult = loRtnList
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If poStreamingService IsNot Nothing Then
                If poStreamingService.State <> CommunicationState.Closed Then
                    poStreamingService.Close()
                End If
                poStreamingService = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' The process button is enabled only while the grid reports that it holds rows.
    ''' </summary>
    Private Sub conGrid_R_SetHasData(plEnable As Boolean) Handles conGrid.R_SetHasData

        btnProcess.Enabled = plEnable

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' No per-row fetch is made; the list row itself is the record.
    ''' </summary>
    Private Sub gvUserCopyDept_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvUserCopyDept.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

    ''' <summary>
    ''' Rows whose _lExist flag is true are drawn in red with fill enabled, which marks users
    ''' flagged by the service as already existing.
    ''' </summary>
    Private Sub gvUserCopyDept_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles gvUserCopyDept.RowFormatting
        Dim lcResult As Object = CType(e.RowElement.RowInfo.Cells("_lExist").Value, Object)
        If lcResult = True Then
            e.RowElement.ForeColor = Color.Red
            CType(e.RowElement, Telerik.WinControls.UI.LightVisualElement).DrawFill = True
        End If

    End Sub


    ''' <summary>
    ''' Asks for confirmation, then sends the ticked grid rows as one batch job to
    ''' GSM00500Back.GSM00510Cls. Errors raised before the job starts, including an empty selection,
    ''' are shown here. Later errors come back through ProcessError or ProcessComplete.
    ''' </summary>
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim lcRtn As String
        Dim loParam As R_BatchParameter
        Dim loParamBatches As List(Of GSM00500Common.GSM00500CommonDTO) = New List(Of GSM00500Common.GSM00500CommonDTO)
        Dim loEx As New R_Common.R_Exception
        ' Casts the grid binding source's list to the DTO list type; rows keep the _lSelected
        ' value from the grid's checkboxes.
        Dim lcHeaderList As List(Of GSM00500StreamingServiceRef.GSM00511DTO) = bsGrid.List
        Dim loPost As R_FrontEnd.R_ProcessAndUploadClient
        Dim loKey As R_Common.R_KeyValue
        Dim loKeys As New List(Of R_Common.R_KeyValue)


        Try
            If (MsgBox(R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "_msgBox"), MsgBoxStyle.YesNo, R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "_ImportData")) = MsgBoxResult.Yes) Then
                Dim llistRows As List(Of GSM00500StreamingServiceRef.GSM00511DTO) = lcHeaderList.
                                                                                    Where(Function(X) CType(X._lSelected, Boolean) = True).
                                                                                    Select(Function(y) CType(y, GSM00500StreamingServiceRef.GSM00511DTO)).ToList
                ' With nothing ticked, the PSSELECT error is queued and Exit Try skips the batch,
                ' so only the error dialog appears.
                If llistRows.Count = 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(GSM00500FrontResources.Resources_Dummy_Class), "PSSELECT"))
                    Exit Try
                End If

                ' The batch-wide keys are the logged-on user, the property and the target
                ' department. Per-row data goes in BigObject.
                loKey.Key = "cUserId"
                loKey.Value = R_FrontEnd.R_GlobalVar.UserId
                loKeys.Add(loKey)

                loKey.Key = "CPROPERTY_ID"
                loKey.Value = GCPROPERTY_ID
                loKeys.Add(loKey)

                loKey.Key = "cDeptCode"
                loKey.Value = txtDeptCode.Text
                loKeys.Add(loKey)

                loPost = New R_FrontEnd.R_ProcessAndUploadClient(bgw)

                ' Handlers are attached before R_BatchProcess starts, so a fast result can still
                ' reach them.
                AddHandler loPost.ProcessError, AddressOf ProcessError
                AddHandler loPost.ProcessComplete, AddressOf ProcessComplete

                ' One DTO per ticked row, carrying only the user id. For example, three ticked
                ' users give three DTOs, and 3 is passed as the record count.
                loParamBatches = llistRows.
                                Select(Function(X) New GSM00500Common.GSM00500CommonDTO With {.cUserId = X._cUserId}).
                                ToList()

                loParam.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                loParam.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                loParam.ClassName = "GSM00500Back.GSM00510Cls"
                loParam.BigObject = loParamBatches
                loParam.UserParameters = loKeys

                lcRtn = loPost.R_BatchProcess(loParam, loParamBatches.Count)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Handles the end of the batch. On success it shows a message and closes the form, which
    ''' triggers the master refresh in the closing handler. On completion with errors it fetches the
    ''' stored per-record errors by the job's key GUID and shows them. Other modes do nothing.
    ''' </summary>
    Private Sub ProcessComplete(ByVal pcKeyGuid As String, ByVal poProcessResultMode As R_Common.eProcessResultMode)
        Dim loEx As New R_Common.R_Exception
        Dim loExTemp As R_Common.R_Exception

        Select Case poProcessResultMode
            Case R_Common.eProcessResultMode.eSuccessfull
                R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "ProcessComplete"), "Message")
                Me.Close()
            Case R_Common.eProcessResultMode.eCompleteWithError
                loExTemp = New R_Exception()
                ' A new client on the same worker is used only to query the error records of the
                ' finished job.
                Dim loPost As New R_FrontEnd.R_ProcessAndUploadClient(bgw)

                Try
                    Dim loEror As List(Of R_Common.R_ErrorStatusReturn)
                    Dim loUpload As R_Common.R_UploadAndProcessKey
                    loUpload.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                    loUpload.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                    loUpload.KEY_GUID = pcKeyGuid

                    loEror = loPost.R_GetErrorProcess(loUpload)
                    For Each errRow As R_Common.R_ErrorStatusReturn In loEror
                        ' Each error is keyed by the sequence number of the batch record that
                        ' failed.
                        loEx.Add(errRow.SeqNo.ToString, errRow.ErrorMessage)
                    Next
                Catch ex As Exception
                    loExTemp.Add(ex)
                End Try

                ' A failure while fetching the error list is merged into the same exception, so
                ' both kinds show in one dialog.
                If loExTemp.Haserror Then
                    For Each loRow In loExTemp.ErrorList
                        loEx.Add(loRow.ErrNo.ToString, loRow.ErrDescp)
                    Next
                End If

                If loEx.Haserror Then
                    R_DisplayException(loEx)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Flattens the reported errors and each one's detail errors into one list, so nested details
    ''' are shown alongside their parent errors.
    ''' </summary>
    Private Sub ProcessError(ByVal pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loEx As New R_Common.R_Exception

        If ex.Haserror Then
            For Each loRow In ex.ErrorList
                loEx.Add(loRow.ErrNo, loRow.ErrDescp)
                If loRow.HasErrorDetail Then
                    For Each err2 In loRow.ErrorDetails
                        loEx.Add(err2.ErrNo, err2.ErrDescp)
                    Next
                End If
            Next
        End If

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

End Class
