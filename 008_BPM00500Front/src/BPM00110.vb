' Shows and edits the approver users assigned to one approval code, which a parent form passes in.
' On open, the code and name go into goParam and the grid is refreshed. The grid's list rows come
' from a streaming service filtered by company and that code, while single-record reads and saves
' go through a regular service. goParam is shared state: the list request, record request, saved
' entity and lock key all read its approval code. Adding a row first reloads the user combo.
' Choosing a user copies the name from the combo's current item, and validation rejects empty or
' duplicate approvers before the save call.
Imports BPM00500Front.BPM00110ServiceRef
Imports BPM00500Front.BPM00500StreamingServiceRef
Imports BPM00500Common
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel.Channels
Imports BIMASAKTI_LookUp

Public Class BPM00110
#Region "Constructor"

    Private Const cService As String = "BPM00500Service/BPM00110Service.svc"
    Private Const cStreamingService As String = "BPM00500Service/BPM00500StreamingService.svc"
    ''' <summary>
    ''' These three values are read once, when the form instance is created; later changes to
    ''' R_GlobalVar are not seen by this form.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    ''' <summary>
    ''' Holds the approval code and name for the whole form. The list, record, save and lock
    ''' handlers read the code from here, because list rows built below never carry it.
    ''' </summary>
    Dim goParam As BPM00110DTO = New BPM00110DTO

    Private Sub BPM00110_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim ResourceLocator As New BPM00500FrontResources.Resources_Dummy_Class
        Dim loEx As R_Exception = New R_Exception

        Try
            ' poParameter is typed Object, so these member reads are late-bound. A parameter
            ' without these members fails at run time and the error is collected into loEx. With
            ' no parameter, goParam keeps empty values.
            If poParameter IsNot Nothing Then
                goParam._CAPPROVAL_CODE = poParameter._CAPPROVAL_CODE
                tbApprovalCd.Text = poParameter._CAPPROVAL_CODE
                goParam._CAPPROVAL_NAME = poParameter._CAPPROVAL_NAME
                tbApprovalNm.Text = poParameter._CAPPROVAL_NAME
            End If

            btnMultipleAssignment2.R_Title = R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_MultipleAss")
            ' The refresh comes after goParam is filled, since the grid's list handler reads the
            ' approval code from it.
            gvBPM00110.R_RefreshGrid(goParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Loads the selectable users for the current company into bsCmbUser. It is called before
    ''' adding a row and again before each list load, so the combo is rebuilt every time.
    ''' </summary>
    Private Sub GetCmbUserList()
        Dim loStreamingClient As BPM00500StreamingServiceClient = Nothing

        Dim loStreaming As System.ServiceModel.Channels.Message
        Dim loResultList As List(Of BPM00500StreamDTO)

        Dim loReader As IEnumerable(Of Byte())
        Dim loEx As New R_Exception()

        loStreamingClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService, BPM00500StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, cStreamingService)

        Dim loData As New List(Of BPM00500StreamDTO)
        Try
            Dim loParam = New Dictionary(Of String, Object)
            loParam("CCOMPANY_ID") = VAR_CCOMP_ID

            ' GetCmbUserList takes no arguments; the company id reaches the service only through
            ' the streaming context set just before the call.
            R_Utility.R_SetStreamingContext(loParam)
            loStreaming = loStreamingClient.GetCmbUserList()

            loReader = R_StreamUtility(Of Byte()).ReadFromMessage(loStreaming)
            ' The message is read as byte chunks and then combined into typed rows.
            loResultList = R_Utility.R_CombineData(Of BPM00500StreamDTO)(loReader)

            ' Reading stops at the first Nothing item, so items after it are dropped. For example,
            ' [A, Nothing, B] binds only A.
            For Each loResult In loResultList
                If loResult IsNot Nothing Then
                    loData.Add(loResult)
                Else
                    Exit For
                End If
            Next

            bsCmbUser.DataSource = loData

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed in Finally whether or not the call failed. Collected errors are
            ' thrown only after that, at the end.
            If loStreamingClient IsNot Nothing Then
                If Not (loStreamingClient.State = ServiceModel.CommunicationState.Closed) Then
                    loStreamingClient.Close()
                End If
                loStreamingClient = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Locks or unlocks the current approval's user table under program BPM00500. When poEntity is
    ''' Nothing, no call is made and plSuccessLockUnlock keeps its incoming value.
    ''' </summary>
    Private Sub BPM00110_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loEntity As BPM00110DTO = CType(poEntity, BPM00110DTO)
        Dim loResultLock As R_LockingResult = New R_LockingResult()
        Dim loLockPar As R_Common.R_LockPar = New R_Common.R_LockPar()
        Dim loUnlockPar As R_Common.R_UnlockPar = New R_Common.R_UnlockPar()
        If (poEntity IsNot Nothing) Then
            If (peLockUnlock = R_eLockUnlock.Lock) Then
                loLockPar.Company_Id = R_GlobalVar.CompId
                loLockPar.User_Id = R_GlobalVar.UserId
                loLockPar.Program_Id = "BPM00500"
                loLockPar.Table_Name = "GSX_ACTAPPV_USER"
                ' The key joins company, approval code and approval name with hyphens. For
                ' example, C1, AP01 and Main give "C1-AP01-Main". It is taken from goParam rather
                ' than the row, so every row of this form uses the same key.
                loLockPar.Key_Value = R_GlobalVar.CompId & "-" & goParam._CAPPROVAL_CODE & "-" & goParam._CAPPROVAL_NAME
                loResultLock = R_LockingClient.R_Lock(loLockPar)
            ElseIf (peLockUnlock = R_eLockUnlock.UnLock) Then
                loUnlockPar.Company_Id = R_GlobalVar.CompId
                loUnlockPar.User_Id = R_GlobalVar.UserId
                loUnlockPar.Program_Id = "BPM00500"
                loUnlockPar.Table_Name = "GSX_ACTAPPV_USER"
                loUnlockPar.Key_Value = R_GlobalVar.CompId & "-" & goParam._CAPPROVAL_CODE & "-" & goParam._CAPPROVAL_NAME
                loResultLock = R_LockingClient.R_Unlock(loUnlockPar)
            End If
            plSuccessLockUnlock = loResultLock.IsSuccess
        End If
        ' An exception carried in the lock result is raised even after the success flag has been
        ' set.
        If loResultLock.Exception IsNot Nothing Then
            loResultLock.Exception.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Fills the user name cell when the approver cell changes, but only for a row being added.
    ''' Errors are shown to the user rather than thrown, since this runs as a UI event.
    ''' </summary>
    Private Sub gvBPM00110_CellValueChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles gvBPM00110.CellValueChanged
        Dim loEx As New R_Exception()
        Dim lcColName As String

        Try
            If gvBPM00110.CurrentRow IsNot Nothing Then
                If gvBPM00110.R_GridMode = R_eGridMode.Add Then
                    lcColName = Me.gvBPM00110.CurrentColumn.Name

                    Select Case lcColName
                        Case "_CAPPROVAL_USER"
                            If Not String.IsNullOrWhiteSpace(CType(Me.gvBPM00110.CurrentRow.Cells("_CAPPROVAL_USER").Value, String)) Then
                                ' The name is taken from whatever item bsCmbUser currently points
                                ' at, not looked up by the cell's value. So this relies on the
                                ' combo's selection moving that binding source.
                                Me.gvBPM00110.CurrentRow.Cells("_CUSER_NAME").Value = CType(bsCmbUser.Current, BPM00500StreamDTO).CNAME
                            Else
                                Me.gvBPM00110.CurrentRow.Cells("_CUSER_NAME").Value = ""
                            End If
                    End Select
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
    ''' plAllowAdd is left untouched, so the add goes ahead unless loading the user list throws.
    ''' </summary>
    Private Sub gvBPM00110_R_BeforeAdd(ByRef plAllowAdd As Boolean) Handles gvBPM00110.R_BeforeAdd

        Dim loEx As New R_Exception

        Try
            GetCmbUserList()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Stamps company, user, language and the approval code from goParam onto the entity before
    ''' R_ServiceSave sends it.
    ''' </summary>
    Private Sub gvBPM00110_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvBPM00110.R_Saving
        Dim loRtn As BPM00110DTO = CType(poEntity, BPM00110DTO)
        With loRtn
            ._CCOMPANY_ID = VAR_CCOMP_ID
            ._CUSER_ID = VAR_CUSER_ID
            ._CLANG_ID = VAR_CLANG_ID
            ._CAPPROVAL_CODE = goParam._CAPPROVAL_CODE
        End With
    End Sub

    ''' <summary>
    ''' Builds the grid rows for the current approval code. The combo list is reloaded first so the
    ''' approver column has its users.
    ''' </summary>
    Private Sub gvBPM00110_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvBPM00110.R_ServiceGetListRecord
        Dim loStreamingClient As BPM00500StreamingServiceClient = Nothing

        Dim loStreaming As System.ServiceModel.Channels.Message
        Dim loResultList As List(Of BPM00500StreamDTO)

        Dim loReader As IEnumerable(Of Byte())
        Dim loEx As New R_Exception
        Dim loResult As BPM00500StreamDTO

        loStreamingClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00500Front.BPM00500StreamingServiceRef.IBPM00500StreamingService, BPM00500StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, cStreamingService)

        loStreaming = Nothing
        loResultList = New List(Of BPM00500StreamDTO)

        Dim loData As New List(Of BPM00110DTO)
        Try
            GetCmbUserList()

            Dim loParam = New Dictionary(Of String, Object)
            With loParam
                .Item("CCOMPANY_ID") = VAR_CCOMP_ID
                .Item("CAPPROVAL_CODE") = goParam._CAPPROVAL_CODE
            End With

            R_Utility.R_SetStreamingContext(loParam)

            ' As with the user list, the filter travels in the streaming context, not as
            ' arguments.
            loStreaming = loStreamingClient.GetActivityApprovalUserList()

            loReader = R_StreamUtility(Of Byte()).ReadFromMessage(loStreaming)
            loResultList = R_Utility.R_CombineData(Of BPM00500StreamDTO)(loReader)

            ' As in GetCmbUserList, the first Nothing item ends the loop. The approval code is not
            ' copied into the rows; R_Saving restores it from goParam.
            For Each loResult In loResultList
                If loResult IsNot Nothing Then
                    loData.Add(New BPM00110DTO() With {
                               ._CAPPROVAL_NAME = loResult.CAPPROVAL_NAME,
                               ._CUSER_NAME = loResult.CUSER_NAME,
                               ._CAPPROVAL_USER = loResult.CAPPROVAL_USER,
                               ._CCREATE_BY = loResult.CCREATE_BY,
                               ._CCREATE_DATE = Common.setDisplayDateTime(Common.setStringFromDateTime(loResult.DCREATE_DATE, DateTimeFormat.DateTime2))
                               })
                Else
                    Exit For
                End If
            Next

            poListEntityResult = loData

        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStreamingClient IsNot Nothing Then
                If Not (loStreamingClient.State = ServiceModel.CommunicationState.Closed) Then
                    loStreamingClient.Close()
                End If
                loStreamingClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reloads one grid row from the server. poEntity is the selected row, and only its approver is
    ''' used from it.
    ''' </summary>
    Private Sub gvBPM00110_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvBPM00110.R_ServiceGetRecord
        Dim loClient As BPM00110ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00110ServiceRef.IBPM00110Service, BPM00110ServiceClient)(e_ServiceClientType.RegularServiceClient, cService)
        Dim loRtn As BPM00110DTO = New BPM00110DTO()
        Dim loEx As New R_Exception
        Dim loResult As BPM00110DTO
        loResult = CType(poEntity, BPM00110DTO)
        Dim loResultDisplay As New BPM00110DTO

        Try

            ' The request carries company, language, the approval code from goParam (list rows do
            ' not carry it) and the row's approver, the key the server reads the record by.
            loRtn = loClient.Svc_R_GetRecord(New BPM00110DTO With {
            ._CCOMPANY_ID = VAR_CCOMP_ID,
            ._CLANG_ID = VAR_CLANG_ID,
            ._CAPPROVAL_CODE = goParam._CAPPROVAL_CODE,
            ._CAPPROVAL_USER = loResult._CAPPROVAL_USER
            })
            poEntityResult = loRtn

        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If Not (loClient.State = ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Sends the entity as R_Saving left it, with the grid mode, so the server can tell an add from
    ''' an edit. The returned record becomes the row's result.
    ''' </summary>
    Private Sub gvBPM00110_R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object) Handles gvBPM00110.R_ServiceSave
        Dim loClient As BPM00110ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00110ServiceRef.IBPM00110Service, BPM00110ServiceClient)(e_ServiceClientType.RegularServiceClient, cService)
        Dim loEx As New R_Exception
        Dim loRtn As New BPM00110DTO

        Try
            loRtn = loClient.Svc_R_Save(CType(poEntity, BPM00110DTO), peGridMode)

            poEntityResult = loRtn

        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If Not (loClient.State = ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Checks that an approver and a name are present, then that no row already in bsGvBPM00110 has
    ''' the same approver. All failures are collected together before cancelling.
    ''' </summary>
    Private Sub gvBPM00110_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvBPM00110.R_Validation
        Dim loEx As New R_Exception
        Dim lcResult As String = ""

        Try
            ' The cell value is compared as Object against Nothing, where an empty string also
            ' counts as Nothing, so a blank cell fails too.
            If poGridCellCollection("_CAPPROVAL_USER").Value = Nothing Then
                loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PS001"))
            End If

            If poGridCellCollection("_CUSER_NAME").Value = Nothing Then
                loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PS002"))
            End If

            If Not String.IsNullOrWhiteSpace(CType(poGridCellCollection("_CAPPROVAL_USER").Value, String)) Then
                ' Existing approvers are trimmed before comparing, but the new cell value is not.
                ' So "USR1 " in the list matches a new "USR1", while a new "USR1 " would not
                ' match.
                Dim liQuery = (From DR In bsGvBPM00110.List
                               Where DR._CAPPROVAL_USER.Trim = poGridCellCollection("_CAPPROVAL_USER").Value
                               Select DR._CAPPROVAL_USER).FirstOrDefault
                lcResult = CType(liQuery, String)
                If Not String.IsNullOrWhiteSpace(lcResult) Then
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PS003"))
                End If
            End If

            If loEx.Haserror Then
                GoTo EndBlock
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

EndBlock:
        ' plCancel is set before throwing so the grid refuses the row along with the error
        ' messages.
        If loEx.Haserror Then
            plCancel = True
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens BPM00111 for the same approval by handing it goParam. The button title switches to the
    ''' _MultipleSelection text, replacing the _MultipleAss text set on open.
    ''' </summary>
    Private Sub btnMultipleAssignment_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnMultipleAssignment2.R_Before_Open_Form
        poParameter = goParam
        poTargetForm = New BPM00111
        btnMultipleAssignment2.R_Title = R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_MultipleSelection")
    End Sub

    Private Sub btnMultipleAssignment_R_Access_PopUp_Form(ByRef pcPopUpAccess As String) Handles btnMultipleAssignment.R_Access_PopUp_Form
        ' Sets the access string the popup opened from btnMultipleAssignment receives.
        pcPopUpAccess = "U,V"
    End Sub

    ''' <summary>
    ''' Does the same as the handler above, but for btnMultipleAssignment: it opens BPM00111 with
    ''' goParam and retitles this button.
    ''' </summary>
    Private Sub btnMultipleAssignment_R_Before_Open_Form1(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnMultipleAssignment.R_Before_Open_Form
        poParameter = goParam
        poTargetForm = New BPM00111
        btnMultipleAssignment.R_Title = R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_MultipleSelection")
    End Sub

End Class
