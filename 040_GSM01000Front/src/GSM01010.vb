' Maintains last-number counters for one transaction code of a property, with one row per period
' and, when department mode is on, one row per period and department. R_Init_From_Master must run
' first: it copies the caller's context into the form fields and bsDetail, fills the department
' and period combo sources, then refreshes the grid. Every later handler reads those fields and
' bsDetail.Current. The grid list is read through the streaming service, while single-record get,
' save, delete and the department check use the regular service, each handler opening and closing
' its own client. The grid shows year and period joined in _cPeriodNo, and the get, save and
' delete paths split it back according to _lcPeriodMode.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports GSM01000Front.GSM01010ServiceRef

Public Class GSM01010

    ''' <summary>
    ''' Regular service endpoint, used for the combo lists, single-record get, save and delete, and
    ''' the department check in validation.
    ''' </summary>
    Const cServiceName As String = "GSM01000Service/GSM01010Service/GSM01010Service.svc"
    ''' <summary>
    ''' Streaming endpoint, used only to read the whole grid list in R_ServiceGetListRecord.
    ''' </summary>
    Const cServiceNameStream As String = "GSM01000Service/GSM01010Service/GSM01010StreamingService/GSM01010StreamingService.svc"

    ''' <summary>
    ''' Company and user come from the parent's parameter in R_Init_From_Master; the user id is sent
    ''' as the updater on save and goes into the lock and unlock parameters.
    ''' </summary>
    Dim lcUserId As String
    Dim lcCompId As String
    Dim lcLang As String

    ''' <summary>
    ''' Global framework user id, written into the saved result after the service returns, whereas
    ''' lcUserId is what the service receives.
    ''' </summary>
    Dim _lcLoginId As String
    ''' <summary>
    ''' Period mode "1" means the displayed period holds a four-character year followed by a
    ''' two-character period; any other value treats the whole text as the year with an empty
    ''' period.
    ''' </summary>
    Dim _lcPeriodMode As String
    Dim _lcTransactionName As String
    Dim _lcDeptCode As String
    ''' <summary>
    ''' When True, rows are also keyed by department: the department cell is editable on add,
    ''' required, and checked by the service in validation.
    ''' </summary>
    Dim _llDeptMode As Boolean
    ''' <summary>
    ''' Empty until R_Init_From_Master runs; every service call and the grid refresh pass it as the
    ''' property key.
    ''' </summary>
    Private GCPROPERTY_ID As String = ""

#Region "Constructor FORM"
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Init From Master"
    ''' <summary>
    ''' Entry point from the parent form; poParameter is read late-bound, so it must expose every
    ''' member read below, or the error is collected and rethrown through loEx at the end.
    ''' </summary>
    Private Sub GSM01010_R_Init_From_Master(ByVal poParameter As Object) Handles MyBase.R_Init_From_Master

        Dim loEx As New R_Exception()
        Dim loServiceClient As GSM01010ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01010Service, GSM01010ServiceClient) _
                                                           (e_ServiceClientType.Self, cServiceName)

        Dim loTemp As List(Of GSM01000Common.GSM01000CommonDTO)
        Dim loTempResult As List(Of GSM01010CmbDTO)
        Dim loItem As GSM01010CmbDTO

        Try

            lcCompId = CType(poParameter, Object)._cCompanyId
            lcUserId = CType(poParameter, Object)._cUpdateBy
            lcLang = System.Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName()
            GCPROPERTY_ID = poParameter._CPROPERTY_ID
            _lcLoginId = R_FrontEnd.R_GlobalVar.UserId

            _lcPeriodMode = poParameter._cPeriodMode
            _lcTransactionName = poParameter._cTransactionName
            _lcDeptCode = poParameter._cDeptCode
            _llDeptMode = poParameter._lDeptMode

            ' bsDetail holds the header context; later handlers read transaction code, department
            ' mode and number length from bsDetail.Current, so it must be set before the grid
            ' refresh below.
            bsDetail.DataSource = New GSM01010DTO With {
                                    ._cCompanyId = lcCompId,
                                    ._CPROPERTY_ID = GCPROPERTY_ID,
                                    ._cUserId = lcUserId,
                                    ._cTransactionCode = poParameter._cTransactionCode,
                                    ._cTransactionName = poParameter._cTransactionName,
                                    ._cPeriodMode = poParameter._cPeriodMode,
                                    ._lDeptMode = poParameter._lDeptMode,
                                    ._iNumberLength = poParameter._iNumberLength
                                }

            ' The department list is loaded once here; R_Display and CellValueChanged look
            ' department names up in this source.
            bsCmbDeptCode.DataSource = loServiceClient.getCmbDeptCode(New GSM01010DTO _
                                    With {._CPROPERTY_ID = GCPROPERTY_ID})
            loTempResult = New List(Of GSM01010CmbDTO)
            loTemp = New List(Of GSM01000Common.GSM01000CommonDTO)

            loTempResult = loServiceClient.getCmbPeriodNo(New GSM01010DTO _
                                    With {._CPROPERTY_ID = GCPROPERTY_ID, ._cPeriodMode = _lcPeriodMode})

            ' Period items are copied into the common code/description DTO that the period combo
            ' is bound to.
            For Each loItem In loTempResult
                loTemp.Add(New GSM01000Common.GSM01000CommonDTO With {
                                   .CCODE = loItem._cCode,
                                   .CDESC = loItem._cDesc
                                 })
            Next
            bsCmbPeriodNo.DataSource = loTemp

            ' The regular client can be closed before the refresh because the list is fetched
            ' through a separate streaming client.
            loServiceClient.Close()
            ' The refresh entity carries property and transaction code, which
            ' R_ServiceGetListRecord puts into the streaming context.
            gvGSM01010List.R_RefreshGrid(New GSM01010DTO _
                                    With {._CPROPERTY_ID = GCPROPERTY_ID,
                                          ._cTransactionCode = CType(bsDetail.Current, GSM01010DTO)._cTransactionCode})

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub gvGSM01010List_R_AfterAdd(ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvGSM01010List.R_AfterAdd
        ' New rows start with a last number of 0, which passes the length check in R_Validation
        ' for any number length of 1 or more.
        poGridCellCollection("_iLastNumber").Value = 0
    End Sub

    Private Sub gvGSM01010List_R_Display(ByVal poEntity As Object, ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode) Handles gvGSM01010List.R_Display

        Dim loTemp As Object = poEntity
        Dim loTempList As List(Of GSM01010CmbDTO)
        Dim cDesc As String

        ' Only rows being added get the name filled here; other rows receive _cDeptName from the
        ' list or record data.
        If peGridMode = R_FrontEnd.R_eGridMode.Add Then
            If _llDeptMode = True Then
                loTempList = bsCmbDeptCode.List

                If loTemp IsNot Nothing AndAlso String.IsNullOrEmpty(loTemp._cDeptCode) = False Then
                    ' Both sides are trimmed so padded codes from the service still match the
                    ' list. A code that matches no item gives no name.
                    cDesc = loTempList.Where(Function(x) x._cCode.Trim = loTemp._cDeptCode.Trim).Select(Function(y) y._cDesc).ToList().FirstOrDefault
                    gvGSM01010List.CurrentRow.Cells("_cDeptName").Value = cDesc
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fetches the whole grid list: the key travels as streaming context rather than as call
    ''' arguments, the reply message is read as byte chunks, combined into DTOs and mapped to the
    ''' grid row type.
    ''' </summary>
    Private Sub gvGSM01010List_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvGSM01010List.R_ServiceGetListRecord
        'Service Model
        Dim loServiceClient As GSM01010StreamingServiceRef.GSM01010StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01010StreamingServiceRef.IGSM01010StreamingService, GSM01010StreamingServiceRef.GSM01010StreamingServiceClient) _
                                                           (e_ServiceClientType.StreamingService, cServiceNameStream)
        'Service Common (Temporary)
        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)
        'Service Temporary
        Dim lcReadStreamResult As IEnumerable(Of Byte())
        Dim loTempEntityResult As List(Of GSM01000Common.GSM01010DocNumGridDTOnon)
        Dim loTempMsgResult As ServiceModel.Channels.Message
        Try
            Dim loPar As GSM01010DTO
            loPar = DirectCast(poEntity, GSM01010DTO)
            ' The context values must be set before getDataGridTransNum is called, since that call
            ' takes no arguments.
            Call R_Common.R_Utility.R_SetStreamingContext("cPropertyId", loPar._CPROPERTY_ID)
            Call R_Common.R_Utility.R_SetStreamingContext("cTransactionCode", loPar._cTransactionCode)
            loPar = Nothing

            loTempMsgResult = loServiceClient.getDataGridTransNum()

            lcReadStreamResult = R_StreamUtility(Of Byte()).ReadFromMessage(loTempMsgResult)
            loTempEntityResult = R_Utility.R_CombineData(Of GSM01000Common.GSM01010DocNumGridDTOnon)(lcReadStreamResult)

            ' Mapping stops at the first Nothing item, so any items after it are not shown.
            For Each loItem As GSM01000Common.GSM01010DocNumGridDTOnon In loTempEntityResult
                If Not loItem Is Nothing Then
                    loResult.Add(New GSM01010StreamingServiceRef.GSM01010DocNumGridDTO With {
                             ._cPeriodNo = (loItem.cYear + loItem.cPeriodNo).Trim,
                             ._cDeptCode = loItem.cDeptCode.Trim,
                             ._cDeptName = loItem.cDeptName,
                             ._iLastNumber = loItem.iLastNumber
                            })
                Else
                    Exit For
                End If
            Next

            poListEntityResult = loResult

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' Faults carrying R_ServiceExceptions contribute each inner error, so the server's own
            ' messages reach the user instead of a single fault.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is also closed here so it is released even when the call or the mapping
            ' failed.
            If Not loServiceClient Is Nothing Then
                If Not loServiceClient.State = ServiceModel.CommunicationState.Closed Then
                    loServiceClient.Close()
                End If
                loServiceClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Re-reads one row: the displayed period is split back into year and period, the record is
    ''' fetched by property, transaction code, department, year and period, and the result is
    ''' converted to the grid row type.
    ''' </summary>
    Private Sub gvGSM01010List_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles gvGSM01010List.R_ServiceGetRecord

        Dim loServiceClient As GSM01010ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01010Service, GSM01010ServiceClient) _
                                                           (e_ServiceClientType.Self, cServiceName)
        'Service Common (Temporary)
        Dim loTemp As GSM01010DTO = New GSM01010DTO
        Dim loResult As GSM01010DTO
        Dim loEx As New R_Exception
        Dim loTempPoEntity As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO
        Dim loResultTrx As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO

        Try
            loTempPoEntity = CType(poEntity, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)

            loTemp._CPROPERTY_ID = GCPROPERTY_ID
            loTemp._cDeptCode = loTempPoEntity._cDeptCode
            ' With mode "1", "123456" gives year "1234" and period "56"; otherwise the whole text
            ' becomes the year and the period is empty.
            If _lcPeriodMode = "1" Then
                loTemp._cYear = Strings.Left(loTempPoEntity._cPeriodNo, 4)
                loTemp._cPeriodNo = Strings.Right(loTempPoEntity._cPeriodNo, 2)
            Else
                loTemp._cYear = loTempPoEntity._cPeriodNo
                loTemp._cPeriodNo = ""
            End If
            ' The transaction code comes from the header in bsDetail, not from the row.
            loTemp._cTransactionCode = CType(bsDetail.Current, GSM01010DTO)._cTransactionCode

            loTempPoEntity = Nothing

            loResult = loServiceClient.Svc_R_GetRecord(loTemp)
            loServiceClient.Close()

            ' The service DTO is mapped to the grid row type so the grid receives the same shape
            ' as rows from the list.
            loResultTrx = R_Utility.R_ConvertObjectToObject(Of GSM01010DTO, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)(loResult)

            'CR 11 Apr 2018 - Hide year code
            With loResultTrx
                ' Department is trimmed and year and period are rejoined so the reloaded row
                ' displays like rows from the list.
                ._cDeptCode = ._cDeptCode.Trim
                ._cPeriodNo = (._cYear + ._cPeriodNo).Trim
            End With

            poEntityResult = loResultTrx

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not loServiceClient Is Nothing Then
                If Not loServiceClient.State = ServiceModel.CommunicationState.Closed Then
                    loServiceClient.Close()
                End If
                loServiceClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    Private Sub gvGSM01010List_R_SetAddGridColumn(ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal poGridColumnCollection As Telerik.WinControls.UI.GridViewColumnCollection) Handles gvGSM01010List.R_SetAddGridColumn
        ' The department cell of a new row is editable only when the header is in department mode.
        poGridCellCollection("_cDeptCode").ReadOnly = IIf(CType(bsDetail.Current, GSM01010DTO)._lDeptMode, False, True)
    End Sub


    Private Sub gvGSM01010List_CellEditorInitialized(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles gvGSM01010List.CellEditorInitialized

    End Sub

    ''' <summary>
    ''' When the department cell changes, the name is taken from the current item of bsCmbDeptCode,
    ''' so the combo selection must have moved that source's position.
    ''' </summary>
    Private Sub gvGSM01010List_CellValueChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles gvGSM01010List.CellValueChanged
        Dim loEx As New R_Exception
        Dim loServiceClient As GSM01010ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01010Service, GSM01010ServiceClient) _
                                                           (e_ServiceClientType.Self, cServiceName)


        Try
            If sender.ColumnInfo.Name.ToString.Trim = "_cDeptCode" Then
                gvGSM01010List.CurrentRow.Cells("_cDeptName").Value = CType(bsCmbDeptCode.Current, GSM01010CmbDTO)._cDesc
            ElseIf sender.ColumnInfo.Name.ToString.Trim = "_iYear" Then

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the row before saving and collects every failure in loEx, so several messages can be
    ''' raised together at the end.
    ''' </summary>
    Private Sub gvGSM01010List_R_Validation(ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal R_GridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvGSM01010List.R_Validation
        Dim loEx As New R_Exception
        Dim loServiceClient As GSM01010ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01010Service, GSM01010ServiceClient) _
                                                           (e_ServiceClientType.Self, cServiceName)

        Try

            If String.IsNullOrEmpty(poGridCellCollection("_cPeriodNo").Value) = True Then
                loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS048"))
            End If

            If CType(bsDetail.Current, GSM01010DTO)._lDeptMode Then
                If String.IsNullOrEmpty(poGridCellCollection("_cDeptCode").Value) = True Then
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS049"))
                ElseIf loServiceClient.cekDeptMode(New GSM01010DTO With {._cCompanyId = lcCompId, ._CPROPERTY_ID = GCPROPERTY_ID, ._cDeptCode = poGridCellCollection("_cDeptCode").Value}) = False And CType(bsDetail.Current, GSM01010DTO)._lDeptMode = True Then
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS052"))
                End If
            End If

            ' The digit count of the last number must fit the header's number length: with length
            ' 5, 123456 has 6 characters and fails, and the message is suffixed with the largest
            ' allowed value, five nines.
            If poGridCellCollection("_iLastNumber").Value.ToString.Length > CType(bsDetail.Current, GSM01010DTO)._iNumberLength Then
                loEx.Add(R_Utility.R_GetError(GetType(GSM01000FrontResources.Resources_Dummy_Class), "PS050 " & New String("9", CType(bsDetail.Current, GSM01010DTO)._iNumberLength) + ""))
            End If

            loServiceClient.Close()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Splits the displayed period in place on the row entity using the same position rule as the
    ''' get and delete paths; R_ServiceSave then reads _cYear and _cPeriodNo as already separated
    ''' values.
    ''' </summary>
    Private Sub gvGSM01010List_R_Saving(ByRef poEntity As Object, ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode) Handles gvGSM01010List.R_Saving

        Dim loParam As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO = CType(poEntity, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)

        With loParam
            ._CPROPERTY_ID = GCPROPERTY_ID
            If _lcPeriodMode = "1" Then
                ._cYear = Strings.Left(._cPeriodNo, 4)
                ._cPeriodNo = Strings.Right(._cPeriodNo, 2)
            Else
                ._cYear = ._cPeriodNo
                ._cPeriodNo = ""
            End If

        End With

    End Sub

    ''' <summary>
    ''' Sends the row to Svc_R_Save with the grid mode and hands the saved record back to the grid
    ''' in display form.
    ''' </summary>
    Private Sub gvGSM01010List_R_ServiceSave(ByVal poEntity As Object, ByVal peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvGSM01010List.R_ServiceSave
        Dim loServiceClient As GSM01010ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01010Service, GSM01010ServiceClient) _
                                                           (e_ServiceClientType.Self, cServiceName)
        Dim loResult As GSM01010DTO
        Dim loTemp As GSM01010DTO = New GSM01010DTO
        'Service Common (Temporary) temp >> trx
        Dim loTempResultTrx As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO
        Dim loEx As New R_Exception()
        Dim loTempPoEntity As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO
        Try
            With loTemp
                loTempPoEntity = CType(poEntity, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)

                ._cCompanyId = lcCompId
                ._cTransactionCode = CType(bsDetail.Current, GSM01010DTO)._cTransactionCode
                ' Year and period are taken as they stand on the entity, without splitting, so
                ' this path depends on R_Saving having already split them.
                ._cYear = loTempPoEntity._cYear
                ._cPeriodNo = loTempPoEntity._cPeriodNo
                ._cDeptCode = loTempPoEntity._cDeptCode
                ._cUserId = lcUserId
                ' The timestamp is the client's local time.
                ._dDate = Date.Now
                ._iLastNumber = loTempPoEntity._iLastNumber
                ._CPROPERTY_ID = GCPROPERTY_ID

                loTempPoEntity = Nothing
            End With

            loResult = loServiceClient.Svc_R_Save(loTemp, peGridMode)
            ' These fields of the result are overwritten with the form's own context after the
            ' service returns.
            loResult._cUserId = _lcLoginId
            loResult._cPeriodMode = _lcPeriodMode
            loResult._cTransactionName = _lcTransactionName
            loServiceClient.Close()

            loTempResultTrx = R_Utility.R_ConvertObjectToObject(Of GSM01010DTO, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)(loResult)

            'CR 11 Apr 2018 - Hide cYear
            With loTempResultTrx
                ' Department is trimmed and year and period are rejoined so the saved row displays
                ' like the list rows.
                ._cDeptCode = ._cDeptCode.Trim
                ._cPeriodNo = (._cYear & ._cPeriodNo).Trim
            End With

            poEntityResult = loTempResultTrx

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Collected errors are rethrown from the Finally block before the client cleanup that
            ' follows.
            If loEx.Haserror = True Then
                loEx.ThrowExceptionIfErrors()
            End If

            If Not loServiceClient Is Nothing Then
                If Not loServiceClient.State = ServiceModel.CommunicationState.Closed Then
                    loServiceClient.Close()
                End If
                loServiceClient = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Deletes one row, rebuilding the key from the displayed period as R_ServiceGetRecord does,
    ''' with the company id added.
    ''' </summary>
    Private Sub gvGSM01010List_R_ServiceDelete(ByVal poEntity As Object) Handles gvGSM01010List.R_ServiceDelete
        'Service Model
        Dim loServiceClient As GSM01010ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01010Service, GSM01010ServiceClient) _
                                                           (e_ServiceClientType.Self, cServiceName)
        'Service Common (Temporary)
        Dim loTemp As GSM01010DTO = New GSM01010DTO
        Dim loEx As New R_Exception
        Dim loTempPoEntity As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO

        Try
            loTempPoEntity = CType(poEntity, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)

            loTemp._cCompanyId = lcCompId
            loTemp._cDeptCode = loTempPoEntity._cDeptCode
            If _lcPeriodMode = "1" Then
                loTemp._cYear = Strings.Left(loTempPoEntity._cPeriodNo, 4)
                loTemp._cPeriodNo = Strings.Right(loTempPoEntity._cPeriodNo, 2)
            Else
                loTemp._cYear = loTempPoEntity._cPeriodNo
                loTemp._cPeriodNo = ""
            End If
            loTemp._cTransactionCode = CType(bsDetail.Current, GSM01010DTO)._cTransactionCode
            loTemp._CPROPERTY_ID = GCPROPERTY_ID

            loTempPoEntity = Nothing
            loServiceClient.Svc_R_Delete(loTemp)
            loServiceClient.Close()

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not loServiceClient Is Nothing Then
                If Not loServiceClient.State = ServiceModel.CommunicationState.Closed Then
                    loServiceClient.Close()
                End If
                loServiceClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

#End Region

#Region "Lock Unlock"
    ''' <summary>
    ''' Locks or unlocks a row through R_LockingClient; both branches build an identical key so an
    ''' unlock targets the same entry as the lock taken for that row.
    ''' </summary>
    Private Sub GSM01010_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles MyBase.R_LockUnlock

        Dim loTemp As GSM01010StreamingServiceRef.GSM01010DocNumGridDTO = CType(poEntity, GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)
        Dim loLockPar As R_LockPar
        Dim loUnlockPar As R_UnlockPar
        Dim loLockResult As R_LockingResult

        If peLockUnlock = R_eLockUnlock.Lock Then

            loLockPar.Company_Id = lcCompId
            loLockPar.User_Id = lcUserId
            loLockPar.Program_Id = "GSM01010"
            loLockPar.Table_Name = "GSM_TRANSACTION_NUMBER"

            ' Key parts are separated by single spaces: company, the transaction code shown in
            ' txtTransCode, then the row's _iYear, _cPeriodNo and _cDeptCode.
            loLockPar.Key_Value = lcCompId & " " &
                                  txtTransCode.Text & " " &
                                  loTemp._iYear & " " &
                                  loTemp._cPeriodNo & " " &
                                  loTemp._cDeptCode

            loLockResult = R_LockingClient.R_Lock(loLockPar)

            ' The result reported to the framework mirrors IsSuccess of the locking call.
            If loLockResult.IsSuccess = True Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If

        ElseIf peLockUnlock = R_eLockUnlock.Unlock Then

            loUnlockPar.Company_Id = lcCompId
            loUnlockPar.User_Id = lcUserId
            loUnlockPar.Program_Id = "GSM01010"
            loUnlockPar.Table_Name = "GSM_TRANSACTION_NUMBER"

            loUnlockPar.Key_Value = lcCompId & " " &
                                    txtTransCode.Text & " " &
                                    loTemp._iYear & " " &
                                    loTemp._cPeriodNo & " " &
                                    loTemp._cDeptCode

            loLockResult = R_LockingClient.R_Unlock(loUnlockPar)

            ' As with locking, the unlock outcome is passed back unchanged through
            ' plSuccessLockUnlock.
            If loLockResult.IsSuccess = True Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If
        End If

    End Sub
#End Region

End Class
