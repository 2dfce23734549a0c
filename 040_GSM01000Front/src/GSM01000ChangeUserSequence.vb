' Shows the users of an approval setup so that their order and values can be edited and saved. The
' master passes in a list of user-approval entries, held in goTemp, and the first entry decides
' the layout. With department approval, departments come from the streaming service into cmbDept,
' and choosing one fills the grid with that department's users ordered by sequence. Otherwise the
' combo is hidden and every user is listed. On save, each row's position becomes its sequence, the
' batch goes to the approval service and the form closes; grid column indexes differ per layout
' and must agree across the handlers.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI
Imports GSM01000Common
Imports GSM01000FrontResources
Imports System.ServiceModel
Public Class GSM01000ChangeUserSequence
    ''' <summary>
    ''' These are relative service paths given to R_ServiceClientWrapper. The plain service is used
    ''' by the batch save and the streaming service by the department list.
    ''' </summary>
    Private Const cServiceName As String = "GSM01000Service/GSM01020Service/GSM01020Service.svc"
    Private Const cServiceNameStream As String = "GSM01000Service/GSM01020Service/GSM01020StreamingService/GSM01020StreamingService.svc"
    ''' <summary>
    ''' Entries set by R_Init_From_Master. Every handler reads the shared settings (department flag,
    ''' approval mode, company, transaction, property) from the first entry only, so an empty list
    ''' makes FirstOrDefault return Nothing and the member access on it throws.
    ''' </summary>
    Private goTemp As List(Of GSM01020ServiceRef.GSM01020UserAppDTO)
    ''' <summary>
    ''' True only in department mode, and only once the departments are loaded. It gates
    ''' cmbDept_SelectedIndexChanged, so selection changes raised while the combo is being filled do
    ''' not rebuild the grid.
    ''' </summary>
    Private lFlag As Boolean
    Private cButton As String
#Region "Group Method"

    ''' <summary>
    ''' Fills the department combo. The property id and transaction code of the first entry are set
    ''' as streaming context values, the stream is read back and combined into a list, and each
    ''' entry becomes a code/description pair.
    ''' </summary>
    Public Function getDepartment() As Object
        Dim loEx As R_Exception
        Dim loClient As GSM01020StreamingServiceRef.GSM01020StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01020StreamingServiceRef.IGSM01020StreamingService,
                                                                                                                                       GSM01020StreamingServiceRef.GSM01020StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient,
                                                                                                                                                                                                  cServiceNameStream)
        Dim loTempList As New List(Of GSM01000CommonDTO)
        Dim loTempAppUser As List(Of GSM01020UserAppDTOnon)

        loEx = New R_Exception()

        Try
            Dim oGSM01020UserAppDTO = goTemp.FirstOrDefault

            ' These context values are set before loClient.getDepartment is called, so they are in
            ' place when that call is made.
            R_Utility.R_SetStreamingContext("cPropertyId", goTemp.FirstOrDefault._CPROPERTY_ID)
            R_Utility.R_SetStreamingContext("cTransactionCode", goTemp.FirstOrDefault._cTransCode)
            oGSM01020UserAppDTO = Nothing

            Dim Result = loClient.getDepartment()
            'ambil stream yang balik

            Dim loReadStream = R_StreamUtility(Of Byte()).ReadFromMessage(Result)
            'mengambil data dari stream
            loTempAppUser = R_Utility.R_CombineData(Of GSM01020UserAppDTOnon)(loReadStream)

            ' The loop stops at the first Nothing entry, so any entries after it are not added.
            For Each loData In loTempAppUser
                If loData IsNot Nothing Then
                    ' Both parts are trimmed before joining, so code " D01 " with name "Finance "
                    ' gives CCODE "D01" and CDESC "D01 - Finance".
                    loTempList.Add(New GSM01000CommonDTO With {.CCODE = loData.cDeptCode.Trim, .CDESC = loData.cDeptCode.Trim + " - " + loData.cDeptName.Trim})
                Else
                    Exit For
                End If
            Next

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Collected errors go to ThrowExceptionIfErrors before the combo is touched, so a failed
        ' load never assigns a partial list to bsCmbDept.
        loEx.ThrowExceptionIfErrors()

        Me.bsCmbDept.DataSource = loTempList
        ' With no department selected, the grid stays empty until the user picks one.
        cmbDept.SelectedIndex = -1

    End Function

    ''' <summary>
    ''' Receives the entry list from the master and sets up one of the two layouts. Errors from
    ''' getDepartment land in this Catch and are shown instead of being raised further.
    ''' </summary>
    Private Sub GSM1000ChangeUserSequence_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcResources As New GSM01000FrontResources.Resources_Dummy_Class
        goTemp = CType(poParameter, List(Of GSM01020ServiceRef.GSM01020UserAppDTO))

        Dim loEx As R_Exception
        loEx = New R_Exception()
        Try
            Dim loParam = goTemp.FirstOrDefault
            ' The flag is read from the first entry only and chooses the layout for the whole
            ' form.
            If loParam._lApprovalDept = True Then
                getDepartment()
                cmbDept.Focus()
                ' lFlag is set after getDepartment, so the selection changes caused by binding and
                ' by resetting to -1 find it False and do not refresh the grid.
                lFlag = True
            Else
                ' In the all-users layout the department combo and its label are hidden, and the
                ' grid shows user id, name and value for every entry in goTemp.
                cmbDept.Visible = False
                R_RadLabel2.Visible = False
                Dim loTempResult As New List(Of ChangeUserSeqAllDeptDTO)
                For Each loData In goTemp
                    loTempResult.Add(New ChangeUserSeqAllDeptDTO With {.cUserId = loData._cUserId,
                                                                       .cUserName = loData._cUserName,
                                                                       .nValue = loData._nValue
                                })
                Next
                gvUnbound.R_RefreshGrid(loTempResult)
            End If

            loParam = Nothing
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

    End Sub

    Private Sub gvUnbound_CurrentRowChanged(sender As Object, e As CurrentRowChangedEventArgs) Handles gvUnbound.CurrentRowChanged
        Dim loEx As R_Exception
        loEx = New R_Exception()

        Try
            ' Read-only flags are set on the current row's cells, so they are applied again each
            ' time the current row changes. The value column is editable only when the approval
            ' mode is not "3". A department without users leaves the grid with no current row.
            If e.CurrentRow Is Nothing Then
                Exit Try
            End If
            ' In department mode the columns are department name, user id, user name and value, so
            ' the value is cell 3. Without departments, the value is cell 2.
            If goTemp.FirstOrDefault._lApprovalDept = True Then 'kalo Sequence per departement yes
                e.CurrentRow.Cells(0).ReadOnly = True
                e.CurrentRow.Cells(1).ReadOnly = True
                e.CurrentRow.Cells(2).ReadOnly = True

                ' Mode "3" locks the value cell as well. Any other mode leaves it editable.
                If goTemp.FirstOrDefault._cApprovalMode.Trim = "3" Then 'single approval
                    e.CurrentRow.Cells(3).ReadOnly = True
                Else
                    e.CurrentRow.Cells(3).ReadOnly = False
                End If
            Else  'kalo sequence per departement no
                e.CurrentRow.Cells(0).ReadOnly = True
                e.CurrentRow.Cells(1).ReadOnly = True

                If goTemp.FirstOrDefault._cApprovalMode.Trim = "3" Then 'kalo single approval
                    e.CurrentRow.Cells(2).ReadOnly = True
                Else
                    e.CurrentRow.Cells(2).ReadOnly = False
                End If
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

    End Sub
    ''' <summary>
    ''' Hands the given entity straight back as the list result, with no service call.
    ''' </summary>
    Private Sub gvUnbound_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvUnbound.R_ServiceGetListRecord
        poListEntityResult = poEntity
    End Sub

    Private Sub cmbDept_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles cmbDept.SelectedIndexChanged
        Dim loEx As R_Exception
        loEx = New R_Exception

        Try
            Dim loLists As New List(Of ChangeUserSeqDTO)
            If lFlag = True Then
                ' Only entries whose _cDeptCode equals the selected value are kept, ordered by
                ' _iSequence. For example, sequences 3, 1, 2 are shown in the order 1, 2, 3.
                Dim loCmbDept As List(Of GSM01020ServiceRef.GSM01020UserAppDTO) = goTemp.Where(Function(x) x._cDeptCode = cmbDept.SelectedValue).OrderBy(Function(x) x._iSequence).ToList()
                ' When no user matches the department, the grid is refreshed empty, so it does
                ' not keep the users of the department shown before.
                If loCmbDept.Count <> 0 Then
                    For Each loData In loCmbDept
                        loLists.Add(New ChangeUserSeqDTO With {
                                    .cDeptName = loData._cDeptName,
                                    .cUserId = loData._cUserId,
                                    .cUserName = loData._cUserName,
                                    .nValue = loData._nValue})
                    Next
                End If
                gvUnbound.R_RefreshGrid(loLists)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

    End Sub

    ''' <summary>
    ''' Builds one DTO per grid row in the grid's current order and sends the whole list in a single
    ''' saveApprovalSequence call. The cell indexes used here must match the column layout of the
    ''' mode in use.
    ''' </summary>
    Private Sub gvUnbound_R_ServiceSaveBatch(poGridRowCollection As GridViewRowCollection) Handles gvUnbound.R_ServiceSaveBatch
        Dim loClient As GSM01020ServiceRef.GSM01020ServiceClient
        Dim loEx As R_Exception
        Dim loListResult As List(Of GSM01020ServiceRef.GSM01020DTO)

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01020ServiceRef.IGSM01020Service,
                                                                GSM01020ServiceRef.GSM01020ServiceClient)(e_ServiceClientType.ClientType,
                                                                                                          cServiceName)
        loEx = New R_Exception()
        loListResult = New List(Of GSM01020ServiceRef.GSM01020DTO)
        Try
            Using loRowEnumerator As IEnumerator(Of GridViewRowInfo) = poGridRowCollection.GetEnumerator
                While loRowEnumerator.MoveNext
                    If goTemp.FirstOrDefault._lApprovalDept = True Then
                        ' The sequence comes from row position, not from the loaded _iSequence.
                        ' The row at index 0 is saved as sequence 1 and the row at index 2 as
                        ' sequence 3. The value is converted with CDec and the user id with CStr.
                        loListResult.Add(New GSM01020ServiceRef.GSM01020DTO() With {._iSequence = loRowEnumerator.Current.Index + 1,
                                                                                            ._nValue = CDec(loRowEnumerator.Current.Cells(3).Value),
                                                                                        ._cUserLogin = R_GlobalVar.UserId,
                                                                                        ._dDate = Date.Now,
                                                                          ._cCompanyId = goTemp.FirstOrDefault._cCompanyId,
                                                                   ._cDeptCode = CStr(cmbDept.SelectedValue),
                                                                    ._cTransactionCode = goTemp.FirstOrDefault._cTransCode,
                                                                                  ._cUserId = CStr(loRowEnumerator.Current.Cells(1).Value),
                                                                                        ._CPROPERTY_ID = goTemp.FirstOrDefault._CPROPERTY_ID
                                                                             })
                    Else
                        ' In the all-users layout the value is read from cell 2 and the user id
                        ' from cell 0, while the department code is still taken from
                        ' cmbDept.SelectedValue.
                        loListResult.Add(New GSM01020ServiceRef.GSM01020DTO() With {._iSequence = loRowEnumerator.Current.Index + 1,
                                                                                           ._nValue = CDec(loRowEnumerator.Current.Cells(2).Value),
                                                                                       ._cUserLogin = R_GlobalVar.UserId,
                                                                                       ._dDate = Date.Now,
                                                                         ._cCompanyId = goTemp.FirstOrDefault._cCompanyId,
                                                                  ._cDeptCode = CStr(cmbDept.SelectedValue),
                                                                   ._cTransactionCode = goTemp.FirstOrDefault._cTransCode,
                                                                                 ._cUserId = CStr(loRowEnumerator.Current.Cells(0).Value),
                                                                                        ._CPROPERTY_ID = goTemp.FirstOrDefault._CPROPERTY_ID
                                                                             })
                    End If
                End While
            End Using
            ' The list is sent only after every row has been read, so an error while reading a row
            ' stops the save before anything is sent.
            loClient.saveApprovalSequence(loListResult)
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' A service fault carrying R_ServiceExceptions contributes its detail exceptions one
            ' by one, instead of the fault itself being added.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' On error the exceptions are raised from this handler, and the message, grid refresh
            ' and close are skipped.
            loEx.ThrowExceptionIfErrors()
        Else
            R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_ChangeUserSequence"),
                                            R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "Message"),
                                            MessageBoxButtons.OK)
            ' The grid is rebuilt from goTemp as it was passed in, so it shows the loaded values
            ' rather than the edited ones, just before the form closes.
            Dim loTempResult As New List(Of ChangeUserSeqAllDeptDTO)
            For Each loParam In goTemp
                loTempResult.Add(New ChangeUserSeqAllDeptDTO With {.cUserId = loParam._cUserId,
                                                                   .cUserName = loParam._cUserName,
                                                                   .nValue = loParam._nValue
                                })
            Next
            gvUnbound.R_RefreshGrid(loTempResult)
            Me.Close()
        End If
    End Sub

    Private Sub R_ReturnPopUp1_R_SetPopUpResult(ByRef poEntityResult As Object) Handles R_ReturnPopUp1.R_SetPopUpResult
        ' Accepting the popup result saves by simulating a click on btnSaveBatch.
        btnSaveBatch.PerformClick()
    End Sub

    ''' <summary>
    ''' Leaves plCancel as it was passed in, so this handler itself cancels nothing.
    ''' </summary>
    Private Sub R_ReturnPopUp1_R_ValidationPopUpResult(ByRef plCancel As Boolean, poButton As DialogResult) Handles R_ReturnPopUp1.R_ValidationPopUpResult
    End Sub
#End Region

End Class
