' A form for clearing history records, filtered by a set of programs, a set of users and a time
' range. At init it loads the program and user choices from a streaming service, builds a fixed
' four-entry time-range list, clears the selection and then sets _lInitFlag. Each of the three
' selection handlers asks the plain service for a matching record count through GetCountHistory
' and shows it in lblCountData. When the popup returns OK, the user is asked to confirm, and
' DeleteHistory is then called with the same company, range, users and programs that the count
' used.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_FrontEnd
Imports R_Common
Imports SAI00100FrontResources
Imports SAI00100Front.SAM01700StreamingServiceRef
Public Class ClearHistoryForm
    ''' <summary>
    ''' The streaming endpoint is used only by the two combo loaders. The plain endpoint is used for
    ''' counting and deleting.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAI00100Service/SAI00100StreamingService/SAI00100StreamingService.svc"
    Private C_ServiceName As String = "SAI00100Service/SAI00100Service.svc"
    ''' <summary>
    ''' Stays False until init completes. Any change handler that runs before then skips
    ''' GetCountHistory and shows a count of zero.
    ''' </summary>
    Private _lInitFlag As Boolean = False
    ''' <summary>
    ''' Both service lists are loaded before the time range is built. Any failure is collected and
    ''' rethrown after the Try, so the form init fails rather than opening half filled.
    ''' </summary>
    Private Sub ClearHistoryForm_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcResources As New SAI00100FrontResources.Resources_Dummy_Class()
        Dim lcFatalException As New R_Exception
        Dim loListData As New List(Of CmbDTO)
        Try
            bsCmbProgram.DataSource = LoadCmbProgram()
            bsCmbUser.DataSource = LoadCmbUser()

            ' These codes reach the service unchanged, through CStr(cmbTimeRange.SelectedValue) in
            ' the count and delete calls.
            loListData.Add(New CmbDTO() With {.CCODE = "1", .CDESC = "One Week"})
            loListData.Add(New CmbDTO() With {.CCODE = "2", .CDESC = "One Month"})
            loListData.Add(New CmbDTO() With {.CCODE = "3", .CDESC = "Two Month"})
            loListData.Add(New CmbDTO() With {.CCODE = "4", .CDESC = "All Time"})
            bsCmbTimeRange.DataSource = loListData

            ' With no range selected, every handler skips the count and the delete until the user
            ' picks one.
            cmbTimeRange.SelectedIndex = -1
            lblCountData.Text = ""
            ' This is set last, so if either loader throws, the flag stays False and no handler
            ' ever queries the service.
            _lInitFlag = True
        Catch ex As Exception
            lcFatalException.Add(ex)
        End Try
        lcFatalException.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Reads CmbDTO items from the streamed message into a list. Errors are rethrown through
    ''' ThrowExceptionIfErrors only after the proxy is released, so the list is returned only when
    ''' no error was recorded.
    ''' </summary>
    Private Function LoadCmbProgram() As List(Of CmbDTO)

        Dim lcProxy As SAI00100StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of ISAI00100StreamingService, SAI00100StreamingServiceClient)(e_ServiceClientType.R_StreamingService, C_ServiceNameStream)
        Dim lcFatalException As New R_Exception
        Dim lcMessage As Message
        Dim loListData As New List(Of CmbDTO)
        Try

            lcMessage = lcProxy.GetCmbProgram()

            ' A Nothing item ends the read. Anything streamed after it is ignored.
            For Each loValue As CmbDTO In R_Common.R_StreamUtility(Of CmbDTO).ReadFromMessage(lcMessage)
                If loValue Is Nothing Then
                    Exit For
                Else
                    loListData.Add(loValue)
                End If
            Next loValue
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' The fault detail carries a list of service errors, which are copied one by one.
            ' These catches must stay in this order: VB takes the first matching Catch, so putting
            ' FaultException or Exception first would lose the detail.
            lcFatalException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            lcFatalException.Add(ex)
        Catch ex As Exception
            lcFatalException.Add(ex)
        Finally

            'Dispose Client Proxy
            If lcProxy IsNot Nothing Then
                ' A faulted channel throws on Close, so it is aborted instead. A channel that is
                ' already closed is left alone.
                If lcProxy.State = ServiceModel.CommunicationState.Faulted Then
                    lcProxy.Abort()
                ElseIf lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If

        End Try
        lcFatalException.ThrowExceptionIfErrors()
        Return loListData
    End Function
    ''' <summary>
    ''' Same flow as LoadCmbProgram, but it calls GetCmbUser to fill the user list.
    ''' </summary>
    Private Function LoadCmbUser() As List(Of CmbDTO)

        Dim lcProxy As SAI00100StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of ISAI00100StreamingService, SAI00100StreamingServiceClient)(e_ServiceClientType.R_StreamingService, C_ServiceNameStream)
        Dim lcFatalException As New R_Exception
        Dim lcMessage As Message
        Dim loListData As New List(Of CmbDTO)
        Try

            lcMessage = lcProxy.GetCmbUser()

            For Each loValue As CmbDTO In R_Common.R_StreamUtility(Of CmbDTO).ReadFromMessage(lcMessage)
                If loValue Is Nothing Then
                    Exit For
                Else
                    loListData.Add(loValue)
                End If
            Next loValue
        Catch ex As FaultException(Of R_ServiceExceptions)
            lcFatalException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            lcFatalException.Add(ex)
        Catch ex As Exception
            lcFatalException.Add(ex)
        Finally

            'Dispose Client Proxy
            If lcProxy IsNot Nothing Then
                If lcProxy.State = ServiceModel.CommunicationState.Faulted Then
                    lcProxy.Abort()
                ElseIf lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If

        End Try
        lcFatalException.ThrowExceptionIfErrors()
        Return loListData
    End Function

    ''' <summary>
    ''' The count is requested only when a range is selected and init has finished. The checked
    ''' programs and users are each read with a comma argument and passed alongside the company id.
    ''' </summary>
    Private Sub cmbTimeRange_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTimeRange.SelectedValueChanged
        ' The client is created before the guard, so the Finally closes it even when no call is
        ' made.
        Dim lcClient As SAI00100ServiceRef.SAI00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAI00100ServiceRef.ISAI00100Service, SAI00100ServiceRef.SAI00100ServiceClient)(e_ServiceClientType.R_Service, C_ServiceName)
        Dim lcFatalException As New R_Exception
        Dim liPopup As Integer = 0
        Dim lcProgram As String
        Dim lcUser As String
        Try
            If cmbTimeRange.SelectedValue IsNot Nothing AndAlso _lInitFlag Then
                lcProgram = cmbProgram.R_GetValue(",")
                lcUser = cmbUser.R_GetValue(",")
                liPopup = lcClient.GetCountHistory(R_GlobalVar.CompId, CStr(cmbTimeRange.SelectedValue), lcUser, lcProgram)
            End If

            ' The label is always rewritten. When the guard skips the call, it shows the count as
            ' 0, because the count is the single format argument.
            lblCountData.Text = String.Format(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_ItemsFound", Nothing, ""), liPopup)
        Catch ex As Exception
            lcFatalException.Add(ex)
        Finally
            ' Abort for a faulted channel, Close otherwise, matching the loaders' cleanup.
            If lcClient.State = ServiceModel.CommunicationState.Faulted Then lcClient.Abort() Else lcClient.Close()
        End Try
        ' Errors are shown here instead of thrown, so a failed count does not break the combo's
        ' event handling.
        If lcFatalException.Haserror = True Then
            Me.R_DisplayException(lcFatalException)
        End If
    End Sub

    ''' <summary>
    ''' Besides the init and range checks, the changed item must be present before counting. The
    ''' count then uses the whole current program and user selection, not just the item that
    ''' changed.
    ''' </summary>
    Private Sub cmbProgram_ItemCheckedChanged(sender As Object, e As Telerik.WinControls.UI.RadCheckedListDataItemEventArgs) Handles cmbProgram.ItemCheckedChanged
        Dim lcClient As SAI00100ServiceRef.SAI00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAI00100ServiceRef.ISAI00100Service, SAI00100ServiceRef.SAI00100ServiceClient)(e_ServiceClientType.R_Service, C_ServiceName)
        Dim lcFatalException As New R_Exception
        Dim liPopup As Integer = 0
        Dim lcProgram As String
        Dim lcUser As String
        Try
            If e.Item IsNot Nothing AndAlso _lInitFlag AndAlso cmbTimeRange.SelectedValue IsNot Nothing Then
                lcProgram = cmbProgram.R_GetValue(",")
                lcUser = cmbUser.R_GetValue(",")
                liPopup = lcClient.GetCountHistory(R_GlobalVar.CompId, CStr(cmbTimeRange.SelectedValue), lcUser, lcProgram)
            End If

            lblCountData.Text = String.Format(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_ItemsFound", Nothing, ""), liPopup)
        Catch ex As Exception
            lcFatalException.Add(ex)
        Finally
            If lcClient.State = ServiceModel.CommunicationState.Faulted Then lcClient.Abort() Else lcClient.Close()
        End Try
        If lcFatalException.Haserror = True Then
            Me.R_DisplayException(lcFatalException)
        End If
    End Sub

    ''' <summary>
    ''' Same as the program handler, but triggered by checking or unchecking a user.
    ''' </summary>
    Private Sub cmbUser_ItemCheckedChanged(sender As Object, e As Telerik.WinControls.UI.RadCheckedListDataItemEventArgs) Handles cmbUser.ItemCheckedChanged
        Dim lcClient As SAI00100ServiceRef.SAI00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAI00100ServiceRef.ISAI00100Service, SAI00100ServiceRef.SAI00100ServiceClient)(e_ServiceClientType.R_Service, C_ServiceName)
        Dim lcFatalException As New R_Exception
        Dim liPopup As Integer = 0
        Dim lcProgram As String
        Dim lcUser As String
        Try
            If e.Item IsNot Nothing AndAlso _lInitFlag AndAlso cmbTimeRange.SelectedValue IsNot Nothing Then
                lcProgram = cmbProgram.R_GetValue(",")
                lcUser = cmbUser.R_GetValue(",")
                liPopup = lcClient.GetCountHistory(R_GlobalVar.CompId, CStr(cmbTimeRange.SelectedValue), lcUser, lcProgram)
            End If
            lblCountData.Text = String.Format(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_ItemsFound", Nothing, ""), liPopup)
        Catch ex As Exception
            lcFatalException.Add(ex)
        Finally
            If lcClient.State = ServiceModel.CommunicationState.Faulted Then lcClient.Abort() Else lcClient.Close()
        End Try
        If lcFatalException.Haserror = True Then
            Me.R_DisplayException(lcFatalException)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the popup returns. Only OK with a range selected goes on to the confirmation box.
    ''' </summary>
    Private Sub rtnPopup_R_ValidationPopUpResult(ByRef plCancel As Boolean, poResult As System.Windows.Forms.DialogResult) Handles rtnPopup.R_ValidationPopUpResult
        Dim lcFatalException As New R_Exception
        Dim lcClient As SAI00100ServiceRef.SAI00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAI00100ServiceRef.ISAI00100Service, SAI00100ServiceRef.SAI00100ServiceClient)(e_ServiceClientType.R_Service, C_ServiceName)
        Dim lcProgram As String
        Dim lcUser As String
        Dim lcMessage As String
        Dim lcTitle As String
        Try
            If poResult = Windows.Forms.DialogResult.OK AndAlso cmbTimeRange.SelectedValue IsNot Nothing Then
                lcMessage = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "msg001", Nothing, "")
                lcTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "msg002", Nothing, "")
                ' Cancel at the confirmation sets plCancel and skips the delete.
                If R_FrontEnd.R_RadMessageBox.Show(lcMessage, lcTitle, MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                    plCancel = True
                Else
                    lcProgram = cmbProgram.R_GetValue(",")
                    lcUser = cmbUser.R_GetValue(",")
                    ' The filters are re-read here, so the delete covers whatever is currently
                    ' selected, which may differ from what the last count showed.
                    lcClient.DeleteHistory(R_GlobalVar.CompId, CStr(cmbTimeRange.SelectedValue), lcUser, lcProgram)
                End If
            End If
        Catch ex As Exception
            lcFatalException.Add(ex)
            ' A failed delete is also marked cancelled before the error is rethrown.
            plCancel = True
        Finally
            If lcClient.State = ServiceModel.CommunicationState.Faulted Then lcClient.Abort() Else lcClient.Close()
        End Try
        ' Unlike the count handlers, errors here are thrown after the client is released rather
        ' than displayed.
        lcFatalException.ThrowExceptionIfErrors()
    End Sub

End Class
