' Implements a grid screen for viewing and editing the user-level parameters of one transaction
' within one property. The master form's parameter is copied into fields at init, and every later
' step reads those fields. The list is loaded through a streaming service, while single-record
' reads and saves use a regular request/response service. Edits are guarded by a record lock keyed
' on company, transaction and code. An upload popup can reload the grid when it closes with OK.
Imports R_FrontEnd
Imports R_Common
Imports GSM01000Common
Imports GSM01000Front.GSM01030ServiceRef
Imports System.ServiceModel
Imports GSM01000Front.GSM01030StreamingServiceRef
Imports GSM01000FrontResources

Public Class GSM01030

    'Service Name
    Const cServiceName As String = "GSM01000Service/GSM01030Service/GSM01030Service.svc"
    ''' <summary>
    ''' Streaming endpoint, used only by the list load. All other calls go through cServiceName.
    ''' </summary>
    Const cServiceNameStream As String = "GSM01000Service/GSM01030Service/GSM01030StreamingService/GSM01030StreamingService.svc"

    ''' <summary>
    ''' These are filled in R_Init_From_Master; lcUserId comes from the master's _cUpdateBy and is
    ''' stamped on saves, locks and the upload popup.
    ''' </summary>
    Private lcUserId As String
    Private lcCompId As String
    Private lcLang As String

    'GSM01030 Variable
    Private GCPROPERTY_ID As String = ""
    ''' <summary>
    ''' This stays Nothing until init runs, so no grid event may fire before R_Init_From_Master.
    ''' </summary>
    Private VAR_TRANSACTION_CODE As String

    ''' <summary>
    ''' poParameter is typed Object, so its members are resolved late-bound at runtime and must
    ''' exist on whatever object the master passes.
    ''' </summary>
    Private Sub GSM01030_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        Dim loGSM01030Client As GSM01030ServiceClient =
            R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01030Service, GSM01030ServiceClient)(e_ServiceClientType.FrontBack, cServiceName)

        'Set Resource to Popup
        popUpUpload.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_UploadUserLevelParameters", Nothing, "")

        'Assign Parameter to Detail Binding
        Me.bsDetail.DataSource = New GSM01030ParamDTO With {
            ._cTransactionCode = poParameter._cTransactionCode,
            ._cTransactionName = poParameter._cTransactionName
        }

        ' The fields must be assigned before the refresh below, because that refresh immediately
        ' runs the list handler, which reads GCPROPERTY_ID and VAR_TRANSACTION_CODE.
        VAR_TRANSACTION_CODE = poParameter._cTransactionCode
        lcCompId = poParameter._cCompanyId
        lcUserId = poParameter._cUpdateBy
        GCPROPERTY_ID = poParameter._CPROPERTY_ID
        lcLang = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
        ' Triggers gvTransParam_R_ServiceGetListRecord to fill the grid.
        Me.gvTransParam.R_RefreshGrid(New Object)

    End Sub

    'Grid Parameter
    Private Sub gvTransParam_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvTransParam.R_ServiceGetListRecord
        ' Errors are collected here rather than thrown immediately, so the client is closed in
        ' Finally before the errors are rethrown at the end.
        Dim lcReturnValue As New R_Common.R_Exception()
        Dim loResult As New List(Of GSM01030ParamDTO)
        Dim loResultTemp As IEnumerable(Of Byte())
        Dim loRtnList As List(Of GSM01030ParamDTOnon)

        Dim loClient As GSM01030StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01030StreamingService, GSM01030StreamingServiceClient)(e_ServiceClientType.Streaming, cServiceNameStream)


        Try

            ' The filter values travel in the streaming context instead of as call arguments, so
            ' they must be set before getTransParam is called.
            R_Utility.R_SetStreamingContext("cPropertyId", GCPROPERTY_ID)
            R_Utility.R_SetStreamingContext("cTransactionCode", VAR_TRANSACTION_CODE)
            Dim lcStreamingMessage As System.ServiceModel.Channels.Message = loClient.getTransParam()
            ' The reply is read as a sequence of byte-array chunks and then recombined into typed
            ' rows.
            loResultTemp = R_StreamUtility(Of Byte()).ReadFromMessage(lcStreamingMessage)
            loRtnList = R_Utility.R_CombineData(Of GSM01030ParamDTOnon)(loResultTemp)

            ' Each streamed row is copied into a GSM01030ParamDTO, the type the grid binds to.
            For Each loItem As GSM01030ParamDTOnon In loRtnList
                If loItem IsNot Nothing Then
                    loResult.Add(New GSM01030ParamDTO With {
                        ._cCode = loItem.cCode,
                        ._cDescription = loItem.cDescription,
                        ._iUserLevel = loItem.iUserLevel,
                        ._iValue = loItem.iValue,
                        ._lActiveFlag = loItem.lActiveFlag,
                        ._cUpdateBy = loItem.cUpdateBy,
                        ._dUpdateDate = loItem.dUpdateDate
                    })
                Else
                    ' Reading stops at the first Nothing entry; for example, rows A, B, Nothing, C
                    ' yield only A and B.
                    Exit For
                End If
            Next

            ' This is assigned only on success; on failure the result is left untouched and the
            ' collected errors are thrown below.
            poListEntityResult = loResult

        Catch ex As System.ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            ' A typed fault carries the server's own exception list, which is merged in whole.
            lcReturnValue.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As System.ServiceModel.FaultException
            lcReturnValue.Add(ex)
        Catch ex As Exception
            lcReturnValue.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                ' This skips Close when the client is already closed, which happens after the
                ' explicit Close on the success paths of the other handlers.
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If

                loClient = Nothing
            End If
        End Try

        ' Rethrows everything collected so the grid framework can display it.
        lcReturnValue.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Reloads one row. The key is the row's code combined with the screen's property and
    ''' transaction fields.
    ''' </summary>
    Private Sub gvTransParam_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles gvTransParam.R_ServiceGetRecord
        Dim loParameter As GSM01030ParamDTO = poEntity
        Dim loGSM01030Client As GSM01030ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01030Service, GSM01030ServiceClient)(e_ServiceClientType.FrontBack, cServiceName)
        Dim loException As New R_Exception
        Dim loResult As GSM01030ParamDTO

        Try

            With loParameter
                ._CPROPERTY_ID = GCPROPERTY_ID
                ._cTransactionCode = VAR_TRANSACTION_CODE
                ._cCode = ._cCode
            End With

            ' The parameter DTO is the grid's own entity, so the fields set above stay on that
            ' object.
            loResult = loGSM01030Client.Svc_R_GetRecord(loParameter)

            loGSM01030Client.Close()

            poEntityResult = loResult
        Catch ex As FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGSM01030Client IsNot Nothing Then
                If loGSM01030Client.State <> ServiceModel.CommunicationState.Closed Then
                    loGSM01030Client.Close()
                End If

                loGSM01030Client = Nothing
            End If
        End Try

        ' ThrowExceptionIfErrors is also called unguarded elsewhere in this class, so the Haserror
        ' check only makes the condition explicit.
        If loException.Haserror Then
            loException.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Runs before saving a grid row. All failures are gathered so that both range messages can
    ''' appear together.
    ''' </summary>
    Private Sub gvTransParam_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, R_GridMode As R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvTransParam.R_Validation
        Dim loEx As New R_Exception

        Try


            ' The bounds are inclusive: 0 and 99 pass, while -1 or 100 raise PS045. Or evaluates
            ' both comparisons.
            If (poGridCellCollection.Item("_iUserLevel").Value < 0 Or poGridCellCollection.Item("_iUserLevel").Value > 99) Then

                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS045", Nothing, "")) ' Error code for value smaller than 0 or larger than 99

            End If

            ' The upper bound equals Integer.MaxValue, so in practice only negative values fail
            ' here.
            If (poGridCellCollection.Item("_iValue").Value < 0 Or poGridCellCollection.Item("_iValue").Value > 2147483647) Then

                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS046", Nothing, "")) ' Error code for value smaller than 0 or larger than 2^31-1
            End If


        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' Cancel is flagged before throwing so the grid keeps the row in edit mode.
            plCancel = True
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Runs before R_ServiceSave and stamps the row with the screen's keys, the current user and
    ''' the client's local time.
    ''' </summary>
    Private Sub gvTransParam_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode) Handles gvTransParam.R_Saving
        Dim loEx As New R_Exception
        Dim loParameter As GSM01030ParamDTO

        loParameter = DirectCast(poEntity, GSM01030ParamDTO)

        Try

            With loParameter
                ._CPROPERTY_ID = GCPROPERTY_ID
                ._cTransactionCode = VAR_TRANSACTION_CODE
                ._cUpdateBy = lcUserId
                ._dUpdateDate = Date.Now
            End With

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvTransParam_R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object) Handles gvTransParam.R_ServiceSave
        Dim loResult As GSM01030ParamDTO
        Dim loGSM01030Client As GSM01030ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01030Service, GSM01030ServiceClient)(e_ServiceClientType.FrontBack, cServiceName)
        Dim loException As New R_Exception

        Try
            ' The grid mode is passed through so the service can tell adding from editing.
            loResult = loGSM01030Client.Svc_R_Save(DirectCast(poEntity, GSM01030ParamDTO), peGridMode)

            loGSM01030Client.Close()

            ' The saved row returned by the service replaces the grid's entity.
            poEntityResult = loResult
        Catch ex As FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGSM01030Client IsNot Nothing Then
                If loGSM01030Client.State <> ServiceModel.CommunicationState.Closed Then
                    loGSM01030Client.Close()
                End If

                loGSM01030Client = Nothing
            End If
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Locks or unlocks one row. Any other value of peLockUnlock leaves plSuccessLockUnlock
    ''' unchanged.
    ''' </summary>
    Private Sub GSM01030_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loEntity As GSM01030ParamDTO
        Dim loLockPar As R_Common.R_LockPar
        Dim loUnlockPar As R_Common.R_UnlockPar
        Dim loLockResult As R_FrontEnd.R_LockingResult

        loEntity = DirectCast(poEntity, GSM01030ParamDTO)

        If peLockUnlock = R_eLockUnlock.Lock Then

            With loLockPar
                .Company_Id = lcCompId
                .User_Id = lcUserId
                .Program_Id = "GSM01030"
                .Table_Name = "GSM_TRANSACTION_PARAM"
                ' The key is the space-joined company, transaction and code; for example, C1, T01
                ' and X give "C1 T01 X". The unlock below builds the same string so that it
                ' releases this lock.
                .Key_Value = lcCompId & " " & VAR_TRANSACTION_CODE & " " & loEntity._cCode
            End With

            ' The outcome is reported only through IsSuccess, and failures are not thrown.
            loLockResult = R_FrontEnd.R_LockingClient.R_Lock(loLockPar)

            If loLockResult.IsSuccess Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If

        ElseIf peLockUnlock = R_eLockUnlock.UnLock Then

            With loUnlockPar
                .Company_Id = lcCompId
                .User_Id = lcUserId
                .Program_Id = "GSM01030"
                .Table_Name = "GSM_TRANSACTION_PARAM"
                .Key_Value = lcCompId & " " & VAR_TRANSACTION_CODE & " " & loEntity._cCode
            End With

            ' Program_Id and Table_Name match the lock call above, along with the key.
            loLockResult = R_FrontEnd.R_LockingClient.R_Unlock(loUnlockPar)

            If loLockResult.IsSuccess Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If

        End If
    End Sub


    'PopUp Upload User Level Parameter
    Private Sub popUpUpload_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles popUpUpload.R_After_Open_Form
        ' The grid is reloaded only when the popup closes with OK, so cancelling keeps the current
        ' rows.
        If poPopUpResult = DialogResult.OK Then
            Me.gvTransParam.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Supplies the upload form and passes it the transaction, property and user, so uploads target
    ''' the same rows this grid shows.
    ''' </summary>
    Private Sub popUpUpload_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles popUpUpload.R_Before_Open_Form
        Dim PopUpParameter As New GSM01030ParamDTO

        poTargetForm = New GSM01000UploadForm

        With PopUpParameter
            ._cTransactionCode = VAR_TRANSACTION_CODE
            ._CPROPERTY_ID = GCPROPERTY_ID
            ._cUpdateBy = lcUserId
        End With

        poParameter = PopUpParameter

    End Sub
End Class
