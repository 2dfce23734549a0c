' Maintains LOB records (code, name, audit fields, active flag) in the gvLOB grid by answering the
' framework's grid, popup and locking events. A regular WCF service handles get, save and delete
' of single records, and a streaming service returns the whole list. The init handler stores the
' current user in _CUSERID and refreshes the grid. The add, saving and save handlers then stamp
' that user into rows and entities, so init must run before them. Validation checks code and name
' before saving. Locking marks the record's key in table SAM_LOB, and closing the SAM00210 popup
' reloads the grid.
Imports System.ServiceModel
Imports R_Common
Imports R_Frontend
Imports SAM00200Common
Imports SAM00200FrontResources

Public Class SAM00200

#Region "Constant Conductor"
    ''' <summary>
    ''' Relative endpoint of the regular service, used by the delete, get-record and save handlers.
    ''' </summary>
    Private C_ServiceName As String = "SAM00200Service/SAM00200Service.svc"
    ''' <summary>
    ''' Relative endpoint of the streaming service, used only by the list handler.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAM00200Service/SAM00200StreamingService/SAM00200StreamingService.svc"
#End Region
    ''' <summary>
    ''' Set once in the init handler and read by the add, saving and save handlers; empty until init
    ''' has run.
    ''' </summary>
    Private _CUSERID As String
    Private _CCOMPID As String

#Region "Handle Psiudo"
    Private Sub SAM00200_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim lcResources As New Resources_Dummy_Class

        Try
            _CUSERID = R_FrontEnd.R_GlobalVar.UserId
            ' An empty DTO is enough here because the list handler ignores its entity argument and
            ' always loads every record.
            gvLOB.R_RefreshGrid(New SAM00200ServiceRef.SAM00200DTO)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are gathered inside the Try and thrown afterward as one R_Exception, so several
        ' failures surface together.
        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Handling Grid Event"
    ''' <summary>
    ''' A new row starts with create and update audit fields set to the same user and moment, and is
    ''' marked active.
    ''' </summary>
    Private Sub gvLOB_R_AfterAdd(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvLOB.R_AfterAdd
        poGridCellCollection("_CUPDATE_BY").Value = _CUSERID
        poGridCellCollection("_DUPDATE_DATE").Value = DateTime.Now
        poGridCellCollection("_CCREATE_BY").Value = _CUSERID
        poGridCellCollection("_DCREATE_DATE").Value = DateTime.Now
        poGridCellCollection("_LACTIVE_FLAG").Value = True
    End Sub

    Private Sub gvLOB_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvLOB.R_Saving

        With DirectCast(poEntity, SAM00200ServiceRef.SAM00200DTO)
            ._CUSER_ID = _CUSERID
            ' Sent as text in 24-hour, zero-padded form rather than as a DateTime.
            ._DDATE = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        End With
    End Sub

    Private Sub gvLOB_R_ServiceDelete(poEntity As Object) Handles gvLOB.R_ServiceDelete
        Dim lcClient As SAM00200ServiceRef.SAM00200ServiceClient
        Dim loEx As New R_Exception

        ' The client is obtained outside the Try, so a failure here propagates directly instead of
        ' through loEx.
        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00200ServiceRef.ISAM00200Service, SAM00200ServiceRef.SAM00200ServiceClient)(Global.R_FrontEnd.e_ServiceClientType.RegularService, C_ServiceName)
        Try
            lcClient.Svc_R_Delete(DirectCast(poEntity, SAM00200ServiceRef.SAM00200DTO))

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvLOB_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvLOB.R_ServiceGetListRecord
        Dim lcClient As SAM00200StreamingServiceRef.SAM00200StreamingServiceClient
        Dim loEx As New R_Exception()
        Dim loMsg As System.ServiceModel.Channels.Message
        Dim loStreamReader As IEnumerable(Of Byte())
        Dim loResult As List(Of SAM00200ServiceRef.SAM00200DTO) = New List(Of SAM00200ServiceRef.SAM00200DTO)
        Dim loResultDataSeries As List(Of SAM00200GridDTO)

        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00200StreamingServiceRef.ISAM00200StreamingService,
                                                                                        SAM00200StreamingServiceRef.SAM00200StreamingServiceClient)(Global.R_FrontEnd.e_ServiceClientType.StreamingService,
                                                                                                    C_ServiceNameStream)
        Try
            ' The server answers with a message whose body is read as a sequence of byte chunks,
            ' which R_CombineData rebuilds into grid DTOs.
            loMsg = lcClient.getLOBList()
            loStreamReader = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)

            loResultDataSeries = CType(R_Utility.R_CombineData(Of SAM00200GridDTO)(loStreamReader), List(Of SAM00200GridDTO))

            ' Reading stops at the first Nothing record, and any records after it are dropped, so
            ' a list whose second entry is Nothing yields only one row.
            For Each loRecord As SAM00200GridDTO In loResultDataSeries
                If loRecord IsNot Nothing Then
                    ' Copies each grid DTO field into the matching underscored service DTO field;
                    ' _CUSER_ID and _DDATE stay unset on listed rows.
                    loResult.Add(New SAM00200ServiceRef.SAM00200DTO With {._CLOB_CODE = loRecord.CLOB_CODE,
                                                                 ._CLOB_NAME = loRecord.CLOB_NAME,
                                                                 ._CCREATE_BY = loRecord.CCREATE_BY,
                                                                 ._DCREATE_DATE = loRecord.DCREATE_DATE,
                                                                 ._CUPDATE_BY = loRecord.CUPDATE_BY,
                                                                 ._DUPDATE_DATE = loRecord.DUPDATE_DATE,
                                                                 ._LACTIVE_FLAG = loRecord.LACTIVE_FLAG})
                Else
                    Exit For

                End If
            Next
            ' Assigned only when the whole read succeeds; on failure the result is left untouched
            ' and the exception is thrown below.
            poListEntityResult = loResult
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvLOB_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvLOB.R_ServiceGetRecord
        Dim lcClient As SAM00200ServiceRef.SAM00200ServiceClient
        Dim loEx As New R_Exception()

        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00200ServiceRef.ISAM00200Service, SAM00200ServiceRef.SAM00200ServiceClient)(Global.R_FrontEnd.e_ServiceClientType.RegularService, C_ServiceName)
        Try
            poEntityResult = lcClient.Svc_R_GetRecord(DirectCast(poEntity, SAM00200ServiceRef.SAM00200DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvLOB_R_ServiceSave(poEntity As Object, peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvLOB.R_ServiceSave
        Dim lcClient As SAM00200ServiceRef.SAM00200ServiceClient
        Dim loEx As New R_Exception()

        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM00200ServiceRef.ISAM00200Service, SAM00200ServiceRef.SAM00200ServiceClient)(Global.R_FrontEnd.e_ServiceClientType.RegularService, C_ServiceName)
        Try

            ' The grid mode goes to the service with the entity so the save can tell an add from
            ' an edit.
            poEntityResult = lcClient.Svc_R_Save(DirectCast(poEntity, SAM00200ServiceRef.SAM00200DTO), peGridMode)

            ' Restamps the returned entity with the current user; if the service returned Nothing,
            ' member access throws and the error goes through loEx.
            With DirectCast(poEntityResult, SAM00200ServiceRef.SAM00200DTO)
                ._CUSER_ID = _CUSERID
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvLOB_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvLOB.R_Validation
        Dim loEx As New R_Exception

        Try
            ' The code is checked only when adding; in edit mode it is not revalidated here.
            If peGridMode = R_eGridMode.Add Then

                'validasi kosong A
                If poGridCellCollection("_CLOB_CODE").Value Is Nothing OrElse String.IsNullOrEmpty(poGridCellCollection("_CLOB_CODE").Value.ToString.Trim) Then
                    ' Whitespace-only input counts as empty: a code of three spaces trims to ""
                    ' and gives PS001.
                    loEx.Add("PS001", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS001"))
                Else
                    'validasi length A
                    If poGridCellCollection("_CLOB_CODE").Value.Length > 20 Then
                        loEx.Add("PS002", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS002"))
                    End If
                End If

            End If

            'validasi kosong B
            If poGridCellCollection("_CLOB_NAME").Value Is Nothing OrElse String.IsNullOrEmpty(poGridCellCollection("_CLOB_NAME").Value.ToString.Trim) Then
                loEx.Add("PS003", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS003"))
            Else
                'validasi length B
                If poGridCellCollection("_CLOB_NAME").Value.Length > 50 Then
                    loEx.Add("PS004", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS004"))
                End If
            End If

            ' Every failed check is added before this point, so an empty code and an overlong name
            ' are reported together and the save is cancelled.
            If loEx.Haserror Then
                plCancel = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
            ' An unexpected error during validation also cancels the save.
            plCancel = True

        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Handling Popup Event"
    Private Sub btnLoad_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles btnLoad.R_After_Open_Form
        ' The grid reloads whenever the popup closes, whatever dialog result it returned.
        gvLOB.R_RefreshGrid(New SAM00200ServiceRef.SAM00200DTO)
    End Sub

    Private Sub btnLoad_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLoad.R_Before_Open_Form
        poTargetForm = New SAM00210
        ' The popup title is reread from resources on each open.
        btnLoad.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Title")
    End Sub
#End Region

#Region "Handle Locking"
    Private Sub SAM00200_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loLockingResult As New R_FrontEnd.R_LockingResult
        Dim loResult As SAM00200ServiceRef.SAM00200DTO = CType(poEntity, SAM00200ServiceRef.SAM00200DTO)

        If peLockUnlock = R_eLockUnlock.Lock Then
            Dim loLockPar As R_Common.R_LockPar

            ' The lock key is the trimmed company and user, the fixed program and table names, and
            ' the record's LOB code. The unlock branch builds the same values, so it releases the
            ' same lock.
            loLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId.Trim()
            loLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim()
            loLockPar.Program_Id = "SAM00200"
            loLockPar.Table_Name = "SAM_LOB"
            loLockPar.Key_Value = loResult._CLOB_CODE

            loLockingResult = R_LockingClient.R_Lock(loLockPar)

        ElseIf peLockUnlock = R_eLockUnlock.Unlock Then
            Dim loUnlockPar As R_Common.R_UnlockPar

            loUnlockPar.Program_Id = "SAM00200"
            loUnlockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId.Trim()
            loUnlockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim()
            loUnlockPar.Table_Name = "SAM_LOB"
            loUnlockPar.Key_Value = loResult._CLOB_CODE

            loLockingResult = R_LockingClient.R_Unlock(loUnlockPar)

        End If
        ' For any mode other than Lock or Unlock, the success flag comes from the freshly created
        ' default result.
        plSuccessLockUnlock = loLockingResult.IsSuccess
        ' A locking failure reported by the client is thrown after the success flag has been set.
        If Not loLockingResult.Exception Is Nothing Then
            loLockingResult.Exception.ThrowExceptionIfErrors()
        End If

    End Sub
#End Region

#Region "Handling Grid Popup Event"
    Private Sub R_View1_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object)
        poTargetForm = New SAM00210()
    End Sub
#End Region

End Class
