' Lets the user choose which departments a transaction code applies to within a property, then
' submits that choice as a background batch job. When opened from the master form, it fills in the
' transaction code, name and restrict flag, and getTree streams the matching department list into
' a bound tri-state check tree. OK gathers the checked department codes and five named parameters
' and hands them to the batch client. The ProcessComplete and ProcessError callbacks report the
' outcome and close the popup on success. The property id stored at init is used by both the tree
' load and the submit, so init must run first.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
Imports System.ServiceModel
Imports GSM01000Common

Public Class GSM01000DeptList
    ''' <summary>
    ''' The streaming endpoint delivers the department list, and the plain endpoint supplies the
    ''' restrict flag.
    ''' </summary>
    Private Const cServiceNameStream As String = "GSM01000Service/GSM01000StreamingService/GSM01000StreamingService.svc"
    Private Const cServiceName As String = "GSM01000Service/GSM01000Service.svc"
    Private VAR_RESTRICT As Boolean
    Dim liCount As Integer = 0
    ''' <summary>
    ''' Stays empty until init receives a non-null parameter; getTree and btnOk_Click both send it.
    ''' </summary>
    Dim GCPROPERTY_ID As String = ""
    Private Sub GSM01000DeptList_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
    End Sub
    ''' <summary>
    ''' The parameter is late-bound, so the object passed must expose _cTransactionCode,
    ''' _cTransactionName and _CPROPERTY_ID by name. If it is Nothing, the fields stay blank and the
    ''' tree loads with an empty property id and transaction code. Errors are collected and rethrown
    ''' after the Try, so the caller receives them as one R_Exception.
    ''' </summary>
    Private Sub GSM01000DeptList_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcerror As New R_Common.R_Exception
        Dim loServiceGSM01000 As GSM01000ServiceRef.GSM01000ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSM01000ServiceRef.IGSM01000Service, GSM01000ServiceRef.GSM01000ServiceClient)(e_ServiceClientType.e_ServiceClient, cServiceName)
        Try
            If poParameter IsNot Nothing Then
                Me.txtTransactionCode.Text = poParameter._cTransactionCode
                Me.txtTransactionName.Text = poParameter._cTransactionName
                ' Reads txtTransactionCode after it was just assigned, so these two lines must
                ' stay in this order.
                Me.chkRestrict.Checked = loServiceGSM01000.getRestrictFlag(poParameter._CPROPERTY_ID, Me.txtTransactionCode.Text)
                GCPROPERTY_ID = poParameter._CPROPERTY_ID
            End If
            getTree()
            Me.trvDeptList.TriStateMode = True
            Me.trvDeptList.CheckBoxes = True
        Catch ex As Exception
            lcerror.Add(ex)
        End Try
        If lcerror.Haserror Then
            lcerror.ThrowExceptionIfErrors()
        End If
    End Sub
    Public Sub getTree()
        Dim lcListDeptItem As List(Of Global.GSM01000Common.GSM01000DeptListDTO)
        Dim lcListDept As List(Of TreeDTO) = New List(Of TreeDTO)
        Dim loServiceGSM01000Stream As Global.GSM01000Front.GSM01000StreamingServiceRef.GSM01000StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSM01000StreamingServiceRef.IGSM01000StreamingService, GSM01000StreamingServiceRef.GSM01000StreamingServiceClient)(e_ServiceClientType.e_StreamingClient, cServiceNameStream)
        Dim loServiceItem As Global.GSM01000Common.GSM01000DeptListDTO = New Global.GSM01000Common.GSM01000DeptListDTO
        Dim LoResult As Global.GSM01000Common.GSM01000DeptListDTO = New Global.GSM01000Common.GSM01000DeptListDTO
        ' getListDepartment takes no arguments, so the property id and transaction code travel
        ' only as these context values and must be set before the call.
        R_Utility.R_SetStreamingContext("cPropertyId", GCPROPERTY_ID)
        R_Utility.R_SetStreamingContext("cTransactionCode", txtTransactionCode.Text)
        Dim lcSend As ServiceModel.Channels.Message = loServiceGSM01000Stream.getListDepartment()
        Dim byteData As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(lcSend)
        ' The stream arrives as byte chunks, and R_CombineData rebuilds them into the typed
        ' department list.
        lcListDeptItem = R_Utility.R_CombineData(Of Global.GSM01000Common.GSM01000DeptListDTO)(byteData)
        For Each LoResult In lcListDeptItem
            If LoResult IsNot Nothing Then
                ' Trims padding from codes so parent and child codes compare as equal strings in
                ' the bound tree.
                If Not String.IsNullOrWhiteSpace(LoResult.CPARENT_DEPT) Then
                    LoResult.CPARENT_DEPT = LoResult.CPARENT_DEPT.Trim()
                End If
                If Not String.IsNullOrWhiteSpace(LoResult.CDEPT_CODE) Then
                    LoResult.CDEPT_CODE = LoResult.CDEPT_CODE.Trim()
                End If
                ' lAssign turns the stored LSELECTED flag into a checkbox state, so departments
                ' already assigned open checked.
                lcListDept.Add(New TreeDTO With {
                               .lAssign = If(LoResult.LSELECTED, ToggleState.On, ToggleState.Off),
                               .CDEPT_NAME = LoResult.CDEPT_NAME,
                               .CDEPT_CODE = LoResult.CDEPT_CODE,
                               .CPARENT_DEPT = LoResult.CPARENT_DEPT,
                               .CNODE_NAME = LoResult.CNODE_NAME,
                               .IDEPT_LEVEL = LoResult.IDEPT_LEVEL,
                               .LSELECTED = LoResult.LSELECTED})
            Else
                ' The first Nothing item ends the load, and any items after it are dropped.
                Exit For
            End If
        Next LoResult
        Me.bsListDept.DataSource = lcListDept
        Me.trvDeptList.ExpandAll()
        ' Node 0 is treated as the root; CheckType.None removes its checkbox so it cannot be
        ' ticked.
        Me.trvDeptList.SelectedNode = Me.trvDeptList.Nodes(0)
        Me.trvDeptList.Nodes(0).CheckType = CheckType.None
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        Dim lcListDept As New List(Of GSM01000DeptListDTO)
        Dim lcError As New R_Common.R_Exception
        Try
            Dim loParam As R_Common.R_BatchParameter
            Dim lcListResult As List(Of GSM01000CommonDTO)
            Dim loProcess As R_FrontEnd.R_ProcessAndUploadClient
            Dim lcKeyValue As R_KeyValue
            Dim lcListKeyValue As New List(Of R_KeyValue)
            Dim lcKeyGuid As String
            loProcess = New R_ProcessAndUploadClient(bgw, Nothing, Nothing) 'Change here if want to add progressbar
            AddHandler loProcess.ProcessError, AddressOf ProcessError
            AddHandler loProcess.ProcessComplete, AddressOf ProcessComplete

            ' A checked department whose code equals the company id counts as the root. It raises
            ' PSNOROOT and jumps to EndError before any parameters are built or a job is sent.
            For Each item As Telerik.WinControls.UI.RadTreeNode In trvDeptList.CheckedNodes
                If CType(item.DataBoundItem, Global.GSM01000Common.GSM01000DeptListDTO).CDEPT_CODE = R_FrontEnd.R_GlobalVar.CompId Then
                    lcError.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PSNOROOT", Nothing, ""))
                    GoTo EndError
                Else
                    lcListDept.Add(New GSM01000DeptListDTO With {.CDEPT_CODE = CType(item.DataBoundItem, Global.GSM01000Common.GSM01000DeptListDTO).CDEPT_CODE})
                End If
            Next

            ' These five keyed values go to the batch job as UserParameters, alongside the code
            ' list.
            lcKeyValue.Key = "cPropertyId"
            lcKeyValue.Value = GCPROPERTY_ID
            lcListKeyValue.Add(lcKeyValue)

            lcKeyValue.Key = "cTransactionCode"
            lcKeyValue.Value = Me.txtTransactionCode.Text
            lcListKeyValue.Add(lcKeyValue)

            lcKeyValue.Key = "cUpdateBy"
            lcKeyValue.Value = R_FrontEnd.R_GlobalVar.UserId
            lcListKeyValue.Add(lcKeyValue)

            lcKeyValue.Key = "dDate"
            ' The client's clock at the time of the click.
            lcKeyValue.Value = Date.Now
            lcListKeyValue.Add(lcKeyValue)

            lcKeyValue.Key = "lRestrict"
            lcKeyValue.Value = Me.chkRestrict.Checked
            lcListKeyValue.Add(lcKeyValue)

            ' The empty check runs only after the parameters are built, but it still stops before
            ' anything is submitted.
            If lcListDept.Count = 0 Then
                lcError.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PSNOCHECKED", Nothing, ""))
                GoTo EndError
            End If

            lcListResult = New List(Of GSM01000CommonDTO)
            ' Only department codes are sent; checking, for example, two departments produces two
            ' GSM01000CommonDTO items, each holding one cDeptCode.
            lcListResult = (From x In lcListDept Select New GSM01000CommonDTO With {.cDeptCode = x.CDEPT_CODE}).ToList

            loParam.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
            loParam.USER_ID = R_FrontEnd.R_GlobalVar.UserId
            loParam.ClassName = "GSM01000Back.GSM01001Cls"
            loParam.BigObject = lcListResult
            loParam.UserParameters = lcListKeyValue
            ' The item count is passed as the job size. The job runs through bgw, so this handler
            ' returns before it finishes, and the result arrives through ProcessComplete or
            ' ProcessError.
            lcKeyGuid = loProcess.R_BatchProcess(loParam, lcListDept.Count())

        Catch ex As Exception
            lcError.Add(ex)
        End Try

' Reached by both GoTo guards and by exceptions; only collected errors are shown, and no job has
' been submitted on those paths.
EndError:
        If lcError.Haserror Then
            R_DisplayException(lcError)
        End If
    End Sub

#Region "ProcessCallBack"
    ''' <summary>
    ''' Handles Success and ErrorMessageFromBackend only; any other result mode does nothing.
    ''' </summary>
    Private Sub ProcessComplete(ByVal pcKeyGuid As String, ByVal poProcessResultMode As R_Common.eProcessResultMode)
        Dim lcError As New R_Common.R_Exception
        Select Case poProcessResultMode
            Case R_Common.eProcessResultMode.Success
                R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "ProcessComplete", Nothing, ""), "Message")
                ' Owner must be an R_FormBase, otherwise the CType throws before the popup closes.
                CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(System.Windows.Forms.DialogResult.OK)
                Me.Close()
            Case R_Common.eProcessResultMode.ErrorMessageFromBackend
                Dim loProcess As R_FrontEnd.R_ProcessAndUploadClient
                ' A new client fetches the backend's error rows using the key guid of the finished
                ' job.
                loProcess = New R_ProcessAndUploadClient(bgw, Nothing, Nothing)
                Dim LiCounterErrorReturn As Integer = 0
                Dim lcErrorImport As R_UploadAndProcessKey
                Dim lcListErrorReturn As List(Of R_ErrorStatusReturn)
                Try
                    lcErrorImport.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                    lcErrorImport.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                    lcErrorImport.KEY_GUID = pcKeyGuid
                    lcListErrorReturn = loProcess.R_GetErrorProcess(lcErrorImport)
                    For Each lcrow As R_ErrorStatusReturn In lcListErrorReturn
                        ' Keys are the running index. For example, a first row with SeqNo 3 and
                        ' message "X" is added under key "0" with text "3 X".
                        lcError.Add(CStr(LiCounterErrorReturn), lcrow.SeqNo.ToString() + " " + lcrow.ErrorMessage)
                        LiCounterErrorReturn = LiCounterErrorReturn + 1
                    Next
                Catch ex As Exception
                    lcError.Add(ex)
                End Try

                If lcError.Haserror Then
                    R_DisplayException(lcError)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies each R_Error from the batch client's exception into a fresh one and displays it; the
    ''' popup stays open.
    ''' </summary>
    Private Sub ProcessError(ByVal pcKeyGuid As String, ByVal ex As R_Exception)
        Dim lcError As New R_Common.R_Exception
        If ex.Haserror Then
            For Each lcErrorRow As R_Error In ex.ErrorList
                lcError.Add(lcErrorRow)
            Next
        End If

        If lcError.Haserror Then
            R_DisplayException(lcError)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reports Cancel to the owning R_FormBase and closes without submitting anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(System.Windows.Forms.DialogResult.Cancel)
        Me.Close()
    End Sub

    Private Sub trvDeptList_NodeCheckedChanging(ByVal sender As Object, ByVal e As RadTreeViewCancelEventArgs) Handles trvDeptList.NodeCheckedChanging

    End Sub

    Private Sub trvDeptList_NodeFormatting(ByVal sender As Object, ByVal e As TreeNodeFormattingEventArgs) Handles trvDeptList.NodeFormatting


    End Sub

End Class
