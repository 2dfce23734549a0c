' Maintains a per-property department hierarchy. On startup the property combo is filled first.
' For the selected property the code then asks the service to initialize departments, reads the
' load flag into VAR_LOAD, builds the tree from a streamed list and fills the center-code combo.
' The conductor conDepartment drives the record lifecycle through its events (get record, display,
' validation, saving, save, delete), and the current tree row supplies the parent and level of new
' records. Tree labels use the format "[level] code - name". After saves, moves and activation,
' nodes are found again by building that same string, so every place that builds it must stay in
' step.
Imports R_FrontEnd
Imports Telerik.WinControls.UI

Public Class GSM00500
    ''' <summary>
    ''' Relative service paths given to R_GetServiceClient. cServiceName is used for single-record
    ''' calls through the plain client. cServiceNameStreaming is used for list calls whose results
    ''' come back as byte chunks.
    ''' </summary>
    Const cServiceName As String = "GSM00500Service/GSM00500Service.svc"
    Const cServiceNameStreaming As String = "GSM00500Service/GSM00500StreamingService.svc"
    Const cServiceNameSIAPP_PUB As String = "SIAPP_PUB_DTOService/SIAPP_PUB_DTOService.svc"
    ''' <summary>
    ''' Holds the CheckLoad result for the current property. It is refreshed on startup and on every
    ''' property change. Outside add/edit mode, R_Display enables btnLoad only while this flag is
    ''' False.
    ''' </summary>
    Dim VAR_LOAD As Boolean
#Disable Warning BC42105, BC42106
    ''' <summary>
    ''' Sets the resource titles and fills the property combo. Only when a property is selected does
    ''' it run the per-property sequence. Errors from any step are collected and displayed rather
    ''' than rethrown, so the form still opens after a failure.
    ''' </summary>
    Private Sub GSM00500_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
#Enable Warning BC42105, BC42106
        Dim lcException As New R_Common.R_Exception
        'Initialize using service
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim lcEncryptKey As String
        Try
            lcEncryptKey = R_FrontEnd.R_GlobalVar.EncryptKey
            Me.R_Components = Me.components
            preUserAssignment.R_HeaderTitle = R_Common.R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "_UserAssignment")
            btnLoad.R_Title = R_Common.R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "_LoadDocument")
            ' Must run before the property-dependent calls below, because they all read
            ' cmbProperty.SelectedValue. GetCmbProperty rethrows its errors, and the surrounding
            ' Catch turns them into a displayed message.
            GetCmbProperty()
            ' With an empty property list SelectedIndex is -1, so no service initialization, tree
            ' or center codes are loaded.
            If cmbProperty.SelectedIndex > -1 Then

                ' Same four-step sequence as cmbProperty_SelectedIndexChanged. Keep the two in the
                ' same order when changing either one.
                Call lo_ServiceClient.InitializeDepartment(cmbProperty.SelectedValue, R_FrontEnd.R_GlobalVar.UserId)
                VAR_LOAD = lo_ServiceClient.CheckLoad(cmbProperty.SelectedValue)
                getTree()
                cmbCenterCode()
            End If

        Catch ex As Exception
            lcException.Add(ex)
        End Try

        If lcException.Haserror Then
            R_DisplayException(lcException)
        End If
    End Sub
    ''' <summary>
    ''' Rewrites text according to a case keyword. "toSentence" lowercases everything, then
    ''' capitalises the first character and the first letter after each period. "toUpper" uppercases
    ''' the whole text via UCase.
    ''' </summary>
    Public Function changeCase(textToChange As String, cases As String) As String
        Dim lcFinalText As String

        Select Case cases

            'TO MAKE EACH SENTENCE'S FIRST LETTER CAPITAL
            Case "toSentence"
                ' Nothing, empty and whitespace-only input is returned unchanged, so the loop
                ' never runs on an empty array.
                If String.IsNullOrWhiteSpace(textToChange) Then
                    lcFinalText = textToChange
                Else
                    Dim ChangeArray As Char() = Nothing
                    Dim Len As Integer = textToChange.Length
                    Dim i, j As Integer
                    ' Lowercasing the whole string first means existing capitals are lost. For
                    ' example, "ABC corp" becomes "Abc corp".
                    ChangeArray = textToChange.ToLower().ToCharArray()
                    For i = 0 To Len - 1
                        ' Char.ToUpper leaves non-letters unchanged. So text starting with a space
                        ' or digit, such as " hello", keeps its first letter lowercase unless a
                        ' period precedes it.
                        If i = 0 Then
                            ChangeArray(i) = Char.ToUpper(ChangeArray(i))
                        End If
                        If ChangeArray(i) = "." Then
                            If i <> Len - 1 Then
                                ' Scans forward from the period and capitalises only the next
                                ' letter found, skipping spaces and digits. Trace for "hello.
                                ' world.x": index 5 is a period, index 6 is a space, so 'w' at
                                ' index 7 is raised; the period at index 12 raises 'x'. The result
                                ' is "Hello. World.X".
                                For j = i To Len - 1
                                    ' Guards the j + 1 lookahead so it never reads past the last
                                    ' character. A trailing period therefore changes nothing.
                                    If j <> Len - 1 Then
                                        If Char.IsLetter(ChangeArray(j + 1)) = True Then
                                            ChangeArray(j + 1) = Char.ToUpper(ChangeArray(j + 1))
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                    lcFinalText = New String(ChangeArray)
                End If

            'TO MAKE ALL LETTER CAPITAL
            Case "toUpper"
                lcFinalText = UCase(textToChange)

            Case "toLower"
            Case Else

        End Select
        Return lcFinalText

    End Function
#Disable Warning BC42105, BC42106
    ''' <summary>
    ''' Locks or unlocks the department row being edited. The key is the company id, a single space,
    ''' then the trimmed department code from txtDeptCode. For example, company "C1" and code " D01
    ''' " give the key "C1 D01". Lock and unlock build the same key from the same fields, so a lock
    ''' taken here can be released with identical parameters.
    ''' </summary>
    Private Sub GSM00500_R_LockUnlock(ByVal peLockUnlock As R_FrontEnd.R_eLockUnlock, ByVal poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim lo_Ent As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
#Enable Warning BC42105, BC42106
        Dim llRtn As R_FrontEnd.R_LockingResult
        If peLockUnlock = R_FrontEnd.R_eLockUnlock.eLock Then
            Dim loLockPar As New R_Common.R_LockPar()
            loLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId
            loLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId
            loLockPar.Program_Id = "GSM00500"
            loLockPar.Table_Name = "GSM_DEPARTMENT"
            loLockPar.Key_Value = R_FrontEnd.R_GlobalVar.CompId + " " + txtDeptCode.Text.Trim
            llRtn = R_LockingClient.R_Lock(loLockPar)
        ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.eUnlock Then
            Dim loUnlockPar As New R_Common.R_UnlockPar()
            loUnlockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId
            loUnlockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId
            loUnlockPar.Program_Id = "GSM00500"
            loUnlockPar.Table_Name = "GSM_DEPARTMENT"
            loUnlockPar.Key_Value = R_FrontEnd.R_GlobalVar.CompId + " " + txtDeptCode.Text.Trim
            llRtn = R_LockingClient.R_Unlock(loUnlockPar)
        End If
        ' The success flag is reported back to the framework before any locking exception is
        ' raised.
        plSuccessLockUnlock = llRtn.IsSuccess
        If Not llRtn.Exception Is Nothing Then
            llRtn.Exception.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the department tree data for the selected property. It passes the property id and
    ''' the show-inactive check state through the streaming context, then calls
    ''' getListOfDepartments. The returned message is read as byte chunks and combined into
    ''' streaming DTOs, and each DTO is mapped to a tree DTO. Errors are displayed, not thrown, so
    ''' callers such as R_AfterSave and the delete handler continue even when the refresh fails.
    ''' </summary>
    Sub getTree()
        Dim dataTree As New List(Of GSM00500StreamingServiceRef.GSM00500TreeDTO)

        Dim lo_ServiceClient As GSM00500StreamingServiceRef.GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500StreamingServiceRef.IGSM00500StreamingService, GSM00500StreamingServiceRef.GSM00500StreamingServiceClient)(e_ServiceClientType.eserviceClient1StreamingFile, cServiceNameStreaming)
        Dim loListDept As New GSM00500StreamingServiceRef.GSM00500TreeDTO
        Dim loTmpDept As New GSM00500ServiceRef.GSM00500DTO
        Dim lcException As New R_Common.R_Exception
        Try
            ' Streaming calls take their arguments from this context rather than from method
            ' parameters. Both values must be set before getListOfDepartments is called.
            R_Common.R_Utility.R_SetStreamingContext("CPROPERTY_ID", cmbProperty.SelectedValue)
            R_Common.R_Utility.R_SetStreamingContext("lActive", chkShowInactive.Checked)
            Dim lrMsg As System.ServiceModel.Channels.Message = lo_ServiceClient.getListOfDepartments()
            Dim loTreeContent As IEnumerable(Of Byte()) = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(lrMsg)
            Dim loResult As List(Of GSM00500Common.GSM00500StreamingDTO) = R_Common.R_Utility.R_CombineData(Of GSM00500Common.GSM00500StreamingDTO)(loTreeContent)

            For Each item As GSM00500Common.GSM00500StreamingDTO In loResult
                If item IsNot Nothing Then

                    ' Codes and names are trimmed so they compare cleanly with values typed or
                    ' returned elsewhere. The node name is kept as received. _lChecked carries the
                    ' row's active flag.
                    dataTree.Add(New GSM00500StreamingServiceRef.GSM00500TreeDTO() With {._cParentDept = item.cParentDept.Trim, ._cNodeName = item.cNodeName, ._cParentDeptName = item.cParentDeptName.Trim, ._cDeptCode = item.cDeptCode.Trim, ._cDeptName = item.cDeptName.Trim, ._iDeptLevel = item.iDeptLevel, ._lChecked = item.lActiveFlag})

                Else
                    ' The first Nothing entry ends the loop, so any rows after it are not added to
                    ' the tree.
                    Exit For
                End If
            Next
            bsTreeDepartment.DataSource = dataTree

        Catch ex As Exception
            lcException.Add(ex)
        End Try
        If lcException.Haserror Then
            R_DisplayException(lcException)
        End If
    End Sub

    ''' <summary>
    ''' Loads the center codes for the selected property through the streaming service and binds
    ''' them to bsCmbCenterCode. Unlike getTree, errors are rethrown. The startup and
    ''' property-change handlers catch them and display them.
    ''' </summary>
    Private Sub cmbCenterCode()
        Dim loData As New List(Of GSM00500ServiceRef.GSM00500DTO)

        Dim lo_ServiceClient As GSM00500StreamingServiceRef.GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500StreamingServiceRef.IGSM00500StreamingService, GSM00500StreamingServiceRef.GSM00500StreamingServiceClient)(e_ServiceClientType.eserviceClient1StreamingFile, cServiceNameStreaming)
        Dim loException As New R_Common.R_Exception
        Try
            R_Common.R_Utility.R_SetStreamingContext("CPROPERTY_ID", cmbProperty.SelectedValue)
            Dim getTmp As System.ServiceModel.Channels.Message = lo_ServiceClient.getCmbCenterCode()
            Dim centerCodeContent As IEnumerable(Of Byte()) = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(getTmp)
            Dim loResult As List(Of GSM00500Common.GSM00500StreamingDTO) = R_Common.R_Utility.R_CombineData(Of GSM00500Common.GSM00500StreamingDTO)(centerCodeContent)
            For Each item As GSM00500Common.GSM00500StreamingDTO In loResult
                If item IsNot Nothing Then

                    ' The display text joins the trimmed code with the description. For example,
                    ' code "C01 " and description "Main" give "C01 - Main".
                    ' cmbCenter_SelectedIndexChanged copies this combined text into _cCenterName.
                    loData.Add(New GSM00500ServiceRef.GSM00500DTO() With {._cCode = item.cCode.Trim(), ._cDesc = item.cCode.Trim() + " - " + item.cDesc})

                Else
                    Exit For
                End If
            Next

            bsCmbCenterCode.DataSource = loData

        Catch ex As Exception
            loException.Add(ex)
        End Try

        If loException.Haserror Then
            loException.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Fills the property combo for the current company and user. The streaming context is set as a
    ''' dictionary holding both keys before getComboPropertyList is called. The chunks are combined
    ''' into common DTOs, and rows are copied up to the first Nothing entry. The client is closed in
    ''' Finally whether or not the call succeeded. Errors are rethrown afterwards.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim loResult As New List(Of GSM00500Common.GSM00500CommonDTO)
        Dim loTmp As New List(Of GSM00500Common.GSM00500CommonDTO)
        Dim loServ As GSM00500StreamingServiceRef.GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500StreamingServiceRef.IGSM00500StreamingService, GSM00500StreamingServiceRef.GSM00500StreamingServiceClient)(e_ServiceClientType.eserviceClient1StreamingFile, cServiceNameStreaming)
        Dim loEx As R_Common.R_Exception

        loEx = New R_Common.R_Exception

        Try

            Dim loTemp As System.ServiceModel.Channels.Message

            Dim loStreamContetext As New Dictionary(Of String, Object)
            loStreamContetext("CCOMPANY_ID") = R_FrontEnd.R_GlobalVar.CompId
            loStreamContetext("CUSER_ID") = R_FrontEnd.R_GlobalVar.UserId
            R_Common.R_Utility.R_SetStreamingContext(loStreamContetext)

            loTemp = loServ.getComboPropertyList()

            Dim loFileContent As IEnumerable(Of Byte()) = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(loTemp)

            loTmp = R_Common.R_Utility.R_CombineData(Of GSM00500Common.GSM00500CommonDTO)(loFileContent)
            For Each item As GSM00500Common.GSM00500CommonDTO In loTmp
                If item IsNot Nothing Then
                    loResult.Add(item)
                Else
                    Exit For
                End If
            Next
            bsCmbProperty.DataSource = loResult

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not loServ Is Nothing Then

                ' Close is skipped when the channel is already closed.
                If loServ.State <> ServiceModel.CommunicationState.Closed Then

                    loServ.Close()

                End If

                loServ = Nothing

            End If
        End Try

        If loEx.Haserror Then

            loEx.ThrowExceptionIfErrors()

        End If
    End Sub
    ''' <summary>
    ''' After a save, clears the detail binding and rebuilds the tree, then reselects the saved
    ''' department by its label. The label is built in the same "[level] code - name" format the
    ''' tree uses, because Find is given that string. For example, level 2, code "D01" and name
    ''' "Sales" give "[2] D01 - Sales".
    ''' </summary>
    Private Sub conDepartment_R_AfterSave(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDepartment.R_AfterSave
        Dim loDept As New GSM00500ServiceRef.GSM00500DTO
        Dim loEx As New R_Common.R_Exception
        Dim loDeptTmp As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Dim selectNodeTree As String
        Try
            bsDepartment.Clear()
            getTree()
            selectNodeTree = "[" + loDeptTmp._iDeptLevel.ToString + "] " + loDeptTmp._cDeptCode.Trim + " - " + loDeptTmp._cDeptName
            ' An inactive record stays in the tree only when inactive rows are shown, so only in
            ' that case can it be found by its label.
            If Not loDeptTmp._lActiveFlag Then
                If Not chkShowInactive.Checked Then

                    ' When inactive data is hidden, an inactive record is left out of the tree. In
                    ' that case the first child of the selected node, if there is one, is chosen instead.
                    If trvDepartment.SelectedNode IsNot Nothing AndAlso trvDepartment.SelectedNode.FirstNode IsNot Nothing Then
                        trvDepartment.SelectedNode = trvDepartment.Find(trvDepartment.SelectedNode.FirstNode.Name)
                    End If
                Else

                    trvDepartment.SelectedNode = trvDepartment.Find(selectNodeTree)

                End If
            Else
                trvDepartment.SelectedNode = trvDepartment.Find(selectNodeTree)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' An empty tree allows the add, which then creates a top-level record in R_AfterAdd. Otherwise
    ''' the current tree row must carry a department code. When its code is blank, error PS004 is
    ''' recorded and plCancel is set, so the add does not start.
    ''' </summary>
    Private Sub conDepartment_R_BeforeAdd(ByRef plCancel As Boolean) Handles conDepartment.R_BeforeAdd

        Dim loEx As New R_Common.R_Exception

        Try
            If bsTreeDepartment.Count = 0 Then

            Else

                If String.IsNullOrWhiteSpace(CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cDeptCode) Then

                    loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM00500FrontResources.Resources_Dummy_Class), "PS004"))

                    plCancel = True
                End If

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets defaults on the new record from the current tree row. The parent name is taken from
    ''' that row, and the level is that row's level plus one, so adding under a level 2 node gives
    ''' level 3. With an empty tree the parent name is "ROOT" and the level is 0. In both cases the
    ''' record starts active with the everyone flag on, and the current user and time are written to
    ''' the audit fields. The parent code itself is set later in R_Saving.
    ''' </summary>
    Private Sub conDepartment_R_AfterAdd(ByRef poEntity As Object) Handles conDepartment.R_AfterAdd
        Dim loEntity As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Dim loEx As R_Common.R_Exception

        loEx = New R_Common.R_Exception

        Try

            If bsTreeDepartment.Count <> 0 Then

                With loEntity

                    ._cParentDeptName = CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cDeptName
                    ._iDeptLevel = CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._iDeptLevel + 1
                    ._lActiveFlag = True
                    ._lEveryoneFlag = True
                    ._cUpdateBy = R_FrontEnd.R_GlobalVar.UserId
                    ._dUpdateDate = Date.Now
                    ._cCreateBy = R_FrontEnd.R_GlobalVar.UserId
                    ._dCreateDate = Date.Now
                End With


            Else

                With loEntity
                    ._cParentDeptName = "ROOT"
                    ._iDeptLevel = 0
                    ._lActiveFlag = True
                    ._lEveryoneFlag = True
                    ._cUpdateBy = R_FrontEnd.R_GlobalVar.UserId
                    ._dUpdateDate = Date.Now
                    ._dCreateDate = Date.Now
                    ._cCreateBy = R_FrontEnd.R_GlobalVar.UserId

                End With
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
    Private Sub conDepartment_R_SetAdd(ByVal plEnable As Boolean) Handles conDepartment.R_SetAdd

    End Sub
    ''' <summary>
    ''' Fetches one department for the conductor. It stamps the company and selected property onto
    ''' the key entity before calling Svc_R_GetRecord.
    ''' </summary>
    Private Sub conDepartment_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles conDepartment.R_ServiceGetRecord
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loRtn As New GSM00500ServiceRef.GSM00500DTO
        Dim loEx As New R_Common.R_Exception
        Dim loTmpEnt As GSM00500ServiceRef.GSM00500DTO
        loTmpEnt = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Try
            loTmpEnt._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            loTmpEnt._CPROPERTY_ID = cmbProperty.SelectedValue
            loRtn = lo_ServiceClient.Svc_R_GetRecord(loTmpEnt)
            If loRtn IsNot Nothing Then
                ' The stored non-active date is converted to its display form only when present.
                ' Active records keep an empty value.
                If Not String.IsNullOrWhiteSpace(loRtn._cNonActiveDate) Then
                    loRtn._cNonActiveDate = BIMASAKTI_LookUp.Common.setDisplayDateTime(loRtn._cNonActiveDate)
                End If
            End If
            poEntityResult = loRtn
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed in Finally so the channel is released even when the call fails.
            If Not lo_ServiceClient Is Nothing Then
                If lo_ServiceClient.State <> ServiceModel.CommunicationState.Closed Then
                    lo_ServiceClient.Close()
                End If
                lo_ServiceClient = Nothing
            End If

        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
#Disable Warning BC42105, BC42106
    ''' <summary>
    ''' Sets button states for the conductor mode. In add or edit mode, both activate and load are
    ''' disabled. Otherwise, activate is enabled only for an inactive record, and load is enabled
    ''' only while VAR_LOAD is False.
    ''' </summary>
    Private Sub conDepartment_R_Display(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDepartment.R_Display
#Enable Warning BC42105, BC42106
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loTmpEnt As GSM00500ServiceRef.GSM00500DTO
        Dim loEx As R_Common.R_Exception
        loTmpEnt = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)

        loEx = New R_Common.R_Exception

        Dim loRtn As New GSM00500ServiceRef.GSM00500DTO
        Try

            If peMode = R_FrontEnd.R_Conductor.e_Mode.eAdd Or peMode = R_FrontEnd.R_Conductor.e_Mode.eEdit Then

                If peMode = R_FrontEnd.R_Conductor.e_Mode.eEdit Then
                    With loRtn
                        ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                        ._cDeptCode = CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cDeptCode
                    End With
                End If

                btnActivate.Enabled = False
                btnLoad.Enabled = False
            Else
                If loTmpEnt IsNot Nothing Then
                    If loTmpEnt._lActiveFlag = False Then
                        btnActivate.Enabled = True
                    Else
                        btnActivate.Enabled = False
                    End If

                End If

                If VAR_LOAD = False Then
                    btnLoad.Enabled = True
                Else
                    btnLoad.Enabled = False

                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
    Private Sub conDepartment_R_SetEdit(ByVal plEnable As Boolean) Handles conDepartment.R_SetEdit

    End Sub
#Disable Warning BC42105, BC42106
    ''' <summary>
    ''' Completes the entity just before it is saved. It takes the property id from the combo and
    ''' derives the active flag and non-active date from chkActive: unchecked stores today as a
    ''' ddMMyyyy string, checked stores an empty date. It also sets the company and the audit fields
    ''' that match the mode.
    ''' </summary>
    Private Sub conDepartment_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDepartment.R_Saving
#Enable Warning BC42105, BC42106
        Dim loTmpEntity As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Dim loEx As New R_Common.R_Exception
        Dim treeSelected As RadTreeNode
        treeSelected = trvDepartment.SelectedNode


        Try

            With loTmpEntity
                ._CPROPERTY_ID = cmbProperty.SelectedValue

                If chkActive.Checked = False Then
                    ._cNonActiveDate = BIMASAKTI_LookUp.Common.setStringFromDateTime(Date.Now, BIMASAKTI_LookUp.DateTimeFormat.ddMMyyyy)
                Else
                    ._cNonActiveDate = ""
                End If

                If chkActive.Checked = True Then
                    ._lActiveFlag = True
                Else
                    ._lActiveFlag = False
                End If

                ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId

                ' In add mode the selected tree node becomes the parent, so the new department is
                ' created under it. In edit mode the selected node's own parent is kept, so
                ' editing never moves a department.
                If peMode = R_FrontEnd.R_Conductor.e_Mode.eAdd Then

                    If bsTreeDepartment.Current IsNot Nothing Then
                        ._cParentDept = CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cDeptCode

                    End If

                Else
                    If bsTreeDepartment.Current IsNot Nothing Then
                        ._cParentDept = CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cParentDept
                    End If
                End If

                ' Add stamps only the create fields and edit stamps only the update fields. The
                ' other pair keeps whatever the entity already holds.
                If peMode = R_FrontEnd.R_Conductor.e_Mode.eAdd Then
                    ._cCreateBy = R_FrontEnd.R_GlobalVar.UserId
                    ._dCreateDate = Date.Now
                Else
                    ._cUpdateBy = R_FrontEnd.R_GlobalVar.UserId
                    ._dUpdateDate = Date.Now

                End If

            End With
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)

            loEx.ErrorList.AddRange(ex.Detail.Exceptions)

        Catch ex As ServiceModel.FaultException

            loEx.Add(ex)

        Catch ex As Exception

            loEx.Add(ex)

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Both checks run before any error is raised, so a record missing both the name and the code
    ''' reports PS001 and PS003 together.
    ''' </summary>
    Private Sub conDepartment_R_Validation(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDepartment.R_Validation
        Dim loEx As New R_Common.R_Exception
        Dim loTmpEntity As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Try
            If String.IsNullOrWhiteSpace(loTmpEntity._cDeptName) Then
                loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM00500FrontResources.Resources_Dummy_Class), "PS001"))
            End If
            If String.IsNullOrWhiteSpace(loTmpEntity._cDeptCode) Then
                loEx.Add(R_Common.R_Utility.R_GetError(GetType(GSM00500FrontResources.Resources_Dummy_Class), "PS003"))
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If
    End Sub

    ''' <summary>
    ''' Saves through the service using the conductor mode. The returned non-active date is
    ''' converted to display form before the record goes back to the conductor. R_AfterSave then
    ''' refreshes the tree from the server.
    ''' </summary>
    Private Sub conDepartment_R_ServiceSave(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conDepartment.R_ServiceSave
        Dim loEx As New R_Common.R_Exception
        Dim loRtn As GSM00500ServiceRef.GSM00500DTO
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Try
            loRtn = lo_ServiceClient.Svc_R_Save(CType(poEntity, GSM00500ServiceRef.GSM00500DTO), peMode)
            loRtn._cNonActiveDate = BIMASAKTI_LookUp.Common.setDisplayDateTime(loRtn._cNonActiveDate)
            lo_ServiceClient.Close()
            poEntityResult = loRtn
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)

            loEx.ErrorList.AddRange(ex.Detail.Exceptions)

        Catch ex As ServiceModel.FaultException

            loEx.Add(ex)

        Catch ex As Exception

            loEx.Add(ex)

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Only in add or edit mode, updates the bound record as soon as the active box changes, so the
    ''' displayed non-active date follows the checkbox. Checking clears both date fields. Unchecking
    ''' stamps now, formatting it as ddMMyyyy and then converting it to the same display form the
    ''' service results use.
    ''' </summary>
    Private Sub chkActive_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Dim curDept As GSM00500ServiceRef.GSM00500DTO
        If conDepartment.R_Mode = R_FrontEnd.R_Conductor.e_Mode.eAdd Or conDepartment.R_Mode = R_FrontEnd.R_Conductor.e_Mode.eEdit Then
            curDept = CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)
            If curDept IsNot Nothing Then
                If chkActive.Checked Then
                    curDept._cNonActiveDate = ""
                    curDept._dNonActiveDate = Nothing
                    curDept._lActiveFlag = True

                Else
                    curDept._dNonActiveDate = Date.Now
                    curDept._cNonActiveDate = BIMASAKTI_LookUp.Common.setDisplayDateTime(BIMASAKTI_LookUp.Common.setStringFromDateTime(Date.Now, BIMASAKTI_LookUp.DateTimeFormat.ddMMyyyy))
                    curDept._lActiveFlag = False
                End If
                ' ResetBindings(False) refreshes the bound controls with the changed values
                ' without treating it as a schema change.
                bsDepartment.ResetBindings(False)
            End If
        End If
    End Sub

    Private Sub txtDeptName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeptName.LostFocus
    End Sub

    ''' <summary>
    ''' Applies sentence casing to the manager name each time the field loses focus. For example,
    ''' "JOHN SMITH. sales" becomes "John smith. Sales".
    ''' </summary>
    Private Sub txtManagerName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtManagerName.LostFocus
        txtManagerName.Text = changeCase(txtManagerName.Text, "toSentence")
    End Sub

    ''' <summary>
    ''' In add or edit mode, copies the display text of the chosen center code into the record's
    ''' center name. The lookup compares trimmed codes with the trimmed selected value, so padding
    ''' on either side does not prevent a match. When no code matches, the name is cleared.
    ''' </summary>
    Private Sub cmbCenter_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbCenter.SelectedIndexChanged
        Dim curDept As GSM00500ServiceRef.GSM00500DTO
        If conDepartment.R_Mode = R_FrontEnd.R_Conductor.e_Mode.eAdd Or conDepartment.R_Mode = R_FrontEnd.R_Conductor.e_Mode.eEdit Then
            curDept = CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)
            If curDept IsNot Nothing Then

                If cmbCenter.SelectedValue IsNot Nothing Then
                    Dim loResult = From B As GSM00500ServiceRef.GSM00500DTO In bsCmbCenterCode.List
                                   Where B._cCode.Trim() = cmbCenter.SelectedValue.ToString().Trim()
                                   Select B

                    If loResult.Count > 0 Then
                        curDept._cCenterName = loResult.FirstOrDefault()._cDesc
                    Else
                        curDept._cCenterName = ""
                    End If

                    bsDepartment.ResetBindings(False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves a department after a drag. The dragged node's Value is sent as the department code,
    ''' and the target node's Value as the new parent. The server returns the moved record with its
    ''' new level, which is loaded into the conductor and written to the current tree row. The
    ''' dragged node is then relabelled in the "[level] code - name" format. Errors are displayed
    ''' rather than thrown.
    ''' </summary>
    Private Sub trvDepartment_DragEnded(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.RadTreeViewDragEventArgs) Handles trvDepartment.DragEnded

        Dim loEx As New R_Common.R_Exception
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loTemp As New GSM00500ServiceRef.GSM00500DTO
        Dim loDeptCur As GSM00500ServiceRef.GSM00500DTO = CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)
        Dim loRtn As New GSM00500ServiceRef.GSM00500DTO
        Try
            ' A drop onto a node whose string form equals the dragged node's is ignored, and no
            ' service call is made.
            If e.Node.ToString <> e.TargetNode.ToString Then
                With loTemp
                    ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                    ._CPROPERTY_ID = cmbProperty.SelectedValue
                    ._cParentDept = e.TargetNode.Value
                    ._cDeptCode = e.Node.Value
                    ._cUpdateBy = R_FrontEnd.R_GlobalVar.UserId
                    ._dUpdateDate = Date.Now
                End With

                loRtn = lo_ServiceClient.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(loTemp)

                conDepartment._SetEntity(loRtn)

                With CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)
                    ._iDeptLevel = loRtn._iDeptLevel
                End With
                Dim selectNodeTree As String
                selectNodeTree = "[" + loRtn._iDeptLevel.ToString + "] " + loRtn._cDeptCode.Trim + " - " + loRtn._cDeptName

                e.Node.Text = selectNodeTree

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then

            R_DisplayException(loEx)

        End If
    End Sub

    ''' <summary>
    ''' Cancels the drop only when an exception is caught. For example, a missing target node or
    ''' target value makes the Value check throw, which shows the error and sets e.Cancel.
    ''' </summary>
    Private Sub trvDepartment_DragEnding(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.RadTreeViewDragCancelEventArgs) Handles trvDepartment.DragEnding
        Dim loEx As New R_Common.R_Exception
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loTemp As New GSM00500ServiceRef.GSM00500DTO

        Try
            If e.TargetNode.Value.ToString.Trim <> R_FrontEnd.R_GlobalVar.CompId.Trim Then

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then

            R_DisplayException(loEx)
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the department for the newly selected tree row into the detail panel. The "ROOT" row
    ''' has no record, so the detail binding is just cleared. For other rows the company and code
    ''' are passed to conDepartment.R_GetEntity. The node is then relabelled from the loaded record,
    ''' so its level, code and name match the server, and selected again by that label.
    ''' </summary>
    Private Sub trvDepartment_SelectedNodeChanged(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.RadTreeViewEventArgs) Handles trvDepartment.SelectedNodeChanged
        Dim loTemp As New GSM00500ServiceRef.GSM00500DTO

        Dim loEx As R_Common.R_Exception
        loEx = New R_Common.R_Exception

        Try
            If bsTreeDepartment.Current IsNot Nothing Then
                If CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cDeptCode = "ROOT" Then
                    bsDepartment.Clear()
                Else


                    With loTemp
                        ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                        ._cDeptCode = CType(bsTreeDepartment.Current, GSM00500StreamingServiceRef.GSM00500TreeDTO)._cDeptCode
                    End With


                    conDepartment.R_GetEntity(loTemp)

                    With CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)

                        Dim LabeltreeMenu As String = "[" + ._iDeptLevel.ToString + "] " + ._cDeptCode.Trim + " - " + ._cDeptName
                        e.Node.Text = LabeltreeMenu
                        Dim selectTree As RadTreeNode = trvDepartment.Find(LabeltreeMenu)
                        trvDepartment.SelectedNode = selectTree
                    End With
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
    ''' Deletes the given department. A fresh DTO is sent that holds only the company, code, audit
    ''' fields and selected property, with the current user and time in both the create and update
    ''' fields. The tree is rebuilt only after the delete call returns without error.
    ''' </summary>
    Private Sub conDepartment_R_ServiceDelete(ByVal poEntity As Object) Handles conDepartment.R_ServiceDelete
        Dim loTemp As GSM00500ServiceRef.GSM00500DTO
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loRtn As New GSM00500ServiceRef.GSM00500DTO
        Dim loEx As New R_Common.R_Exception
        loTemp = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)

        Try
            loTemp._cCreateBy = R_FrontEnd.R_GlobalVar.UserId
            loTemp._cUpdateBy = R_FrontEnd.R_GlobalVar.UserId
            loTemp._dUpdateDate = Date.Now
            loTemp._dCreateDate = Date.Now
            loTemp._CPROPERTY_ID = cmbProperty.SelectedValue
            Dim loCust As New GSM00500ServiceRef.GSM00500DTO
            loCust._cCompanyId = loTemp._cCompanyId
            loCust._cDeptCode = loTemp._cDeptCode
            loCust._dCreateDate = loTemp._dCreateDate
            loCust._cCreateBy = loTemp._cCreateBy
            loCust._dUpdateDate = loTemp._dUpdateDate
            loCust._cUpdateBy = loTemp._cUpdateBy
            loCust._CPROPERTY_ID = cmbProperty.SelectedValue



            loRtn = loCust
            lo_ServiceClient.Svc_R_Delete(loRtn)
            getTree()
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)

            loEx.ErrorList.AddRange(ex.Detail.Exceptions)

        Catch ex As ServiceModel.FaultException

            loEx.Add(ex)

        Catch ex As Exception

            loEx.Add(ex)

        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Reactivates the current department through ActivateProcess. On success it disables the
    ''' button and ticks chkActive, whose toggle handler acts only in add or edit mode. It then
    ''' loads the returned record into the conductor, rebuilds the tree and reselects the node by
    ''' its label. On failure the error is shown and the original record is reloaded through the
    ''' conductor.
    ''' </summary>
    Private Sub btnActivate_Click(sender As System.Object, e As System.EventArgs) Handles btnActivate.Click
        Dim loEx As New R_Common.R_Exception
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loTmpEntityRtn As New GSM00500ServiceRef.GSM00500DTO
        Dim loTmpEntity As GSM00500ServiceRef.GSM00500DTO = CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)
        Dim selectNodeTree As String

        Try
            With loTmpEntity

                ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId

                loTmpEntityRtn = lo_ServiceClient.ActivateProcess(loTmpEntity)

                If loTmpEntityRtn IsNot Nothing Then
                    loTmpEntityRtn._cNonActiveDate = BIMASAKTI_LookUp.Common.setDisplayDateTime(loTmpEntityRtn._cNonActiveDate)
                End If

            End With

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If Not loEx.Haserror Then
            btnActivate.Enabled = False
            chkActive.Checked = True

            conDepartment._SetEntity(loTmpEntityRtn)
            getTree()
            selectNodeTree = "[" + loTmpEntityRtn._iDeptLevel.ToString + "] " + loTmpEntityRtn._cDeptCode.Trim + " - " + loTmpEntityRtn._cDeptName

            trvDepartment.SelectedNode = trvDepartment.Find(selectNodeTree)
        Else
            R_DisplayException(loEx)
            conDepartment.R_GetEntity(loTmpEntity)
        End If

    End Sub

    Private Sub conDepartment_R_BeforeEdit(ByVal poEntity As Object, ByRef plCancel As Boolean) Handles conDepartment.R_BeforeEdit

        Dim loEntity As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Dim loEx As R_Common.R_Exception
        loEx = New R_Common.R_Exception

        Try

            If loEntity._iDeptLevel <> 0 Then

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Supplies the fixed access string that the predefined dock passes to the framework.
    ''' </summary>
    Private Sub preUserAssignment_R_AccessPredefined(ByRef pcAccessPredefined As String) Handles preUserAssignment.R_AccessPredefined

        pcAccessPredefined = "A,U,D,P,V"

    End Sub

    ''' <summary>
    ''' The user-assignment dock opens form GSM00510.
    ''' </summary>
    Private Sub preUserAssignment_R_InstantiateDock(ByRef poTargetForm As R_FrontEnd.R_FormBase) Handles preUserAssignment.R_InstantiateDock

        poTargetForm = New GSM00510

    End Sub
    ''' <summary>
    ''' Passes the company, the selected property and the current department's code and name to the
    ''' docked form. When no department is current, poParameter is left as it was.
    ''' </summary>
    Private Sub preUserAssignment_R_PassParameter(ByRef poParameter As Object) Handles preUserAssignment.R_PassParameter
        Dim loResult As New GSM00500ServiceRef.GSM00500DTO
        If bsDepartment.Current IsNot Nothing Then
            With loResult
                ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                ._CPROPERTY_ID = cmbProperty.SelectedValue
                ._cDeptCode = CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)._cDeptCode
                ._cDeptName = CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)._cDeptName
            End With
            poParameter = loResult
        End If


    End Sub

    ''' <summary>
    ''' A level 0 record can never be edited. Any other record is editable only while it is active.
    ''' </summary>
    Private Sub conDepartment_R_CheckEdit(ByVal poEntity As Object, ByRef plValid As Boolean) Handles conDepartment.R_CheckEdit
        Dim loEntity As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Dim loEx As R_Common.R_Exception

        loEx = New R_Common.R_Exception

        If loEntity._iDeptLevel = 0 Then

            plValid = False

        Else

            plValid = loEntity._lActiveFlag

        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as R_CheckEdit to delete. Level 0 records are never deletable, and
    ''' other records only while active.
    ''' </summary>
    Private Sub conDepartment_R_CheckDelete(ByVal poEntity As Object, ByRef plValid As Boolean) Handles conDepartment.R_CheckDelete
        Dim loEntity As GSM00500ServiceRef.GSM00500DTO = CType(poEntity, GSM00500ServiceRef.GSM00500DTO)
        Dim loEx As R_Common.R_Exception

        loEx = New R_Common.R_Exception

        If loEntity._iDeptLevel = 0 Then

            plValid = False

        Else

            plValid = loEntity._lActiveFlag

        End If
    End Sub

    ''' <summary>
    ''' Runs only when data is present and the form is docked. It enables the dock at index 1 only
    ''' for a current record above level 0 whose everyone flag is off. For example, a level 2 record
    ''' with the everyone flag on keeps the dock disabled. A level 0 record, or no current record,
    ''' also disables it.
    ''' </summary>
    Private Sub conDepartment_R_SetHasData(ByVal plEnable As Boolean) Handles conDepartment.R_SetHasData

        If plEnable Then

            If R_DockParent IsNot Nothing Then

                If bsDepartment.Current IsNot Nothing Then

                    If CType(bsDepartment.Current, GSM00500ServiceRef.GSM00500DTO)._iDeptLevel <> 0 Then

                        CType(R_DockParent.R_DockCollection(1), R_FrontEnd.R_DocumentWindow).R_EnableDock = Not bsDepartment.Current._lEveryoneFlag

                    Else

                        CType(R_DockParent.R_DockCollection(1), R_FrontEnd.R_DocumentWindow).R_EnableDock = False

                    End If

                Else

                    CType(R_DockParent.R_DockCollection(1), R_FrontEnd.R_DocumentWindow).R_EnableDock = False

                End If

            End If

        End If

    End Sub
#Disable Warning BC42105, BC42106
    ''' <summary>
    ''' The load button opens form GSM00520 with a DTO built from the property combo.
    ''' </summary>
    Private Sub btnLoad_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLoad.R_Before_Open_Form
#Enable Warning BC42105, BC42106
        poTargetForm = New GSM00520
        poParameter = New GSM00500ServiceRef.GSM00500DTO With {._cCompanyId = cmbProperty.Text,
                                                ._CPROPERTY_ID = cmbProperty.SelectedValue}

    End Sub

    ''' <summary>
    ''' Clearing the center code text also clears the shown center name.
    ''' </summary>
    Private Sub cmbCenter_TextChanged(sender As Object, e As EventArgs) Handles cmbCenter.TextChanged

        If String.IsNullOrWhiteSpace(cmbCenter.Text) Then

            txtCenterName.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' The show-inactive flag is read only inside getTree, so the tree is rebuilt each time the box
    ''' changes.
    ''' </summary>
    Private Sub chkShowInactice_CheckStateChanged(sender As Object, e As EventArgs) Handles chkShowInactive.CheckStateChanged
        getTree()
    End Sub

    ''' <summary>
    ''' Disables the dock at index 1 when the form is first shown. It stays off until R_SetHasData
    ''' enables it for a suitable record.
    ''' </summary>
    Private Sub GSM00500_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim loErr As New R_Common.R_Exception
        Dim loDockCode As Object

        Try
            loDockCode = R_DockParent.R_DockCollection
            CType(loDockCode(1), R_FrontEnd.R_DocumentWindow).R_EnableDock = False
        Catch ex As Exception
            loErr.Add(ex)
        End Try

        If loErr.Haserror Then
            R_DisplayException(loErr)
        End If
    End Sub

    ''' <summary>
    ''' Reruns the startup sequence for the newly chosen property: service initialization, the
    ''' VAR_LOAD flag, the tree and the center codes. Errors are displayed instead of thrown, so a
    ''' failed refresh leaves the form usable.
    ''' </summary>
    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged
        Dim lo_ServiceClient As GSM00500ServiceRef.GSM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500ServiceRef.IGSM00500Service, GSM00500ServiceRef.GSM00500ServiceClient)(e_ServiceClientType.eserviceClient1, cServiceName)
        Dim loEx As New R_Common.R_Exception

        Try

            If cmbProperty.SelectedIndex > -1 Then

                lo_ServiceClient.InitializeDepartment(cmbProperty.SelectedValue, R_FrontEnd.R_GlobalVar.UserId)
                VAR_LOAD = lo_ServiceClient.CheckLoad(cmbProperty.SelectedValue)
                getTree()
                cmbCenterCode()
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

    End Sub

End Class
