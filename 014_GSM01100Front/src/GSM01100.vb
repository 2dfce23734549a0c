' Drives a transaction-code maintenance screen on the R_FrontEnd framework, in which every record
' is scoped to the property chosen in a combo box. On master initialisation it fills the property
' combo from the streaming service and seeds the after-approval status combo with two fixed
' entries. It then refreshes the grid, whose list handler fetches rows from the streaming service
' using the selected property as streaming context. The conductor handlers read and save single
' records through the normal service, stamping property, company, user and language onto the
' entity before it is saved. Lock requests key each record by company id and transaction code, and
' changing the property either refreshes the grid or clears the form binding.
Imports System.ServiceModel
Imports R_Common
Imports R_FrontEnd


Public Class GSM01100

#Region "Constant Service"
    ''' <summary>
    ''' Relative endpoint for single-record calls, which are opened with NormalClient; the streaming
    ''' endpoint below is opened with StreamingClient and returns list data as a message.
    ''' </summary>
    Const cService As String = "GSM01100Service/GSM01100Service.svc"
    Const cStreamingService As String = "GSM01100Service/GSM01100StreamingService.svc"
#End Region

#Region "Private Property"
    ''' <summary>
    ''' Field initialisers run once when the form is constructed, so these three values keep the
    ''' company, user and UI language current at that moment even if the globals change later.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
#End Region

#Region "Form"
#Region "Form Init"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "R_Init_From_Master"
    ''' <summary>
    ''' The order matters here: the property combo must be filled before the grid refresh, because
    ''' the grid's list handler reads cmbProperty.SelectedValue rather than the object passed to
    ''' R_RefreshGrid.
    ''' </summary>
    Private Sub GSM01100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loRtn As New GSM01100FrontResources.Resources_Dummy_Class()
        Dim loEx As New R_Common.R_Exception
        Dim loData As New GSM01100ServiceRef.GSM01100DTO
        Dim loList As New List(Of GSM01100Common.GSM01100StreamDTO)
        Try
            GetCmbProperty()

            '2 objek tsb dimasukan di awal agar muncul di cmb
            loList.Add(New GSM01100Common.GSM01100StreamDTO With {.CCODE = "03", .CNAME = "Approved"})
            ' The after-approval status combo holds only these two entries, bound as its whole
            ' data source.
            loList.Add(New GSM01100Common.GSM01100StreamDTO With {.CCODE = "08", .CNAME = "Closed"})
            bsCmbAfterAppStat.DataSource = loList

            ' The argument is a placeholder; the list handler ignores poEntity and takes the
            ' property from the combo.
            gvTransactionCode.R_RefreshGrid(New Object)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Any failure in the combo load or refresh is collected above and surfaces here as one
        ' R_Exception after the Try block ends.
        loEx.ThrowExceptionIfErrors()

    End Sub
#End Region

    ''' <summary>
    ''' The lock key joins company and transaction code with a dash, so company "C1" with code "T01"
    ''' locks key "C1-T01" in BPM_TERM_CONDITION; lock and unlock must build the same key to release
    ''' what was taken.
    ''' </summary>
    Private Sub GSM01100_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loLock As New R_Common.R_LockPar
        Dim loUnlock As New R_Common.R_UnlockPar
        Dim GSM01100Lock As New R_LockingResult

        Dim loData As GSM01100ServiceRef.GSM01100DTO = CType(poEntity, GSM01100ServiceRef.GSM01100DTO)

        ' With no entity, no call is made, plSuccessLockUnlock keeps its incoming value, and the
        ' fresh R_LockingResult created above is what the exception check below inspects.
        If poEntity IsNot Nothing Then
            If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then
                loLock.Company_Id = R_GlobalVar.CompId
                loLock.User_Id = R_GlobalVar.UserId
                loLock.Program_Id = "GSM01100"
                loLock.Table_Name = "BPM_TERM_CONDITION"
                loLock.Key_Value = R_GlobalVar.CompId & "-" & loData._CTRANSACTION_CODE
                GSM01100Lock = R_FrontEnd.R_LockingClient.R_Lock(loLock)
            ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.UnLock Then
                loUnlock.Company_Id = R_GlobalVar.CompId
                loUnlock.User_Id = R_GlobalVar.UserId
                loUnlock.Program_Id = "GSM01100"
                loUnlock.Table_Name = "BPM_TERM_CONDITION"
                loUnlock.Key_Value = R_GlobalVar.CompId & "-" & loData._CTRANSACTION_CODE
                GSM01100Lock = R_FrontEnd.R_LockingClient.R_Unlock(loUnlock)
            End If

            plSuccessLockUnlock = GSM01100Lock.IsSuccess
        End If

        ' This check runs for either lock or unlock, so a failure returned by the locking client
        ' is raised rather than just reported through IsSuccess.
        If GSM01100Lock.Exception IsNot Nothing Then
            GSM01100Lock.Exception.ThrowExceptionIfErrors()
        End If
    End Sub
#End Region

#Region "Grid Transaction Code"

#Region "Etc"

    ''' <summary>
    ''' Fills the transaction-code grid: the property id travels as streaming context, the streamed
    ''' byte chunks are combined into DTOs, and each one is mapped to the grid DTO type.
    ''' </summary>
    Private Sub gvTransactionCode_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvTransactionCode.R_ServiceGetListRecord
        Dim lcService As GSM01100StreamingServiceRef.GSM01100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01100StreamingServiceRef.IGSM01100StreamingService, GSM01100StreamingServiceRef.GSM01100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingClient, cStreamingService)
        Dim loEx As New R_Common.R_Exception
        Dim lbmsg As ServiceModel.Channels.Message = Nothing
        Dim llistExcRate As New List(Of GSM01100Common.GSM01100StreamDTO)
        Dim loResult As New List(Of GSM01100ServiceRef.GSM01100DTO)


        Try
            Dim llistCombine As IEnumerable(Of Byte())
            Dim lcontext As New Dictionary(Of String, Object)
            With lcontext
                .Item("CPROPERTY_ID") = cmbProperty.SelectedValue
            End With

            ' The context must be set before GetTransactionList so that this call carries the
            ' selected property; a stale context would return another property's codes.
            R_Common.R_Utility.R_SetStreamingContext(lcontext)

            lbmsg = lcService.GetTransactionList()
            ' The message is read as a sequence of byte arrays, and R_CombineData rebuilds them
            ' into typed rows.
            llistCombine = R_StreamUtility(Of Byte()).ReadFromMessage(lbmsg)
            llistExcRate = R_Common.R_Utility.R_CombineData(Of GSM01100Common.GSM01100StreamDTO)(llistCombine)

            ' The loop stops at the first Nothing item, so any rows after it are dropped rather
            ' than skipped.
            For Each loItem1 As GSM01100Common.GSM01100StreamDTO In llistExcRate
                If loItem1 IsNot Nothing Then
                    ' The display name prefixes the code, so code "T01" with name "Sales" shows as
                    ' "T01 - Sales", while the plain code is kept for lookups and lock keys.
                    loResult.Add(New GSM01100ServiceRef.GSM01100DTO With {._CTRANSACTION_CODE = loItem1.CTRANSACTION_CODE, ._CTRANSACTION_NAME = loItem1.CTRANSACTION_CODE & " - " & loItem1.CTRANSACTION_NAME})
                Else
                    Exit For
                End If
            Next

            ' The grid result is assigned only when the whole fetch succeeds; on failure
            ' poListEntityResult keeps whatever the caller passed in.
            poListEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            ' Service faults carrying R_ServiceExceptions are unpacked so each server-side error
            ' is reported individually instead of as one wrapped fault.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed in Finally whether or not the call failed, so a faulting call
            ' does not leave the channel open.
            If lcService IsNot Nothing Then
                If lcService.State <> ServiceModel.CommunicationState.Closed Then
                    lcService.Close()
                End If
                lcService = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Loads the property list using company and user as streaming context and binds it to
    ''' bsCmbProperty; like the grid loader, it stops at the first Nothing row.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim lcCls As GSM01100StreamingServiceRef.GSM01100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01100StreamingServiceRef.IGSM01100StreamingService, GSM01100StreamingServiceRef.GSM01100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingClient, cStreamingService)
        Dim loEx As New R_Common.R_Exception
        Dim lbMsg As ServiceModel.Channels.Message
        Dim llistCombine As IEnumerable(Of Byte())
        Dim lcContext As Dictionary(Of String, Object)
        Dim llistCmb As New List(Of GSM01100Common.GSM01100StreamDTO)
        Dim llistParamCmb As New List(Of GSM01100Common.GSM01100StreamDTO)

        Try
            lcContext = New Dictionary(Of String, Object)
            lcContext("CCOMPANY_ID") = VAR_CCOMP_ID
            lcContext("CUSER_ID") = VAR_CUSER_ID

            R_Common.R_Utility.R_SetStreamingContext(lcContext)
            lbMsg = lcCls.GetCmbProperty()
            llistCombine = R_StreamUtility(Of Byte()).ReadFromMessage(lbMsg)
            llistParamCmb = R_Common.R_Utility.R_CombineData(Of GSM01100Common.GSM01100StreamDTO)(llistCombine)

            For Each loItem As GSM01100Common.GSM01100StreamDTO In llistParamCmb
                If loItem IsNot Nothing Then
                    llistCmb.Add(loItem)
                Else
                    Exit For
                End If
            Next

            ' Binding happens only after all rows are collected, so a failure part-way leaves the
            ' previous data source in place.
            bsCmbProperty.DataSource = llistCmb

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcCls IsNot Nothing Then
                If lcCls.State <> ServiceModel.CommunicationState.Closed Then
                    lcCls.Close()
                End If
                lcCls = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Loads module entries with only the language id as context and binds them to bsCmbModulId,
    ''' using the same read, combine and stop-at-Nothing steps as the property loader.
    ''' </summary>
    Private Sub GetCmbModule()
        Dim lcCls As GSM01100StreamingServiceRef.GSM01100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01100StreamingServiceRef.IGSM01100StreamingService, GSM01100StreamingServiceRef.GSM01100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingClient, cStreamingService)
        Dim loEx As New R_Common.R_Exception
        Dim lbMsg As ServiceModel.Channels.Message
        Dim llistCombine As IEnumerable(Of Byte())
        Dim lcContext As Dictionary(Of String, Object)
        Dim llistCmb As New List(Of GSM01100Common.GSM01100StreamDTO)
        Dim llistParamCmb As New List(Of GSM01100Common.GSM01100StreamDTO)

        Try
            lcContext = New Dictionary(Of String, Object)
            lcContext("CLANG_ID") = VAR_CLANG_ID

            R_Common.R_Utility.R_SetStreamingContext(lcContext)
            lbMsg = lcCls.GetCmbModule()
            llistCombine = R_StreamUtility(Of Byte()).ReadFromMessage(lbMsg)
            llistParamCmb = R_Common.R_Utility.R_CombineData(Of GSM01100Common.GSM01100StreamDTO)(llistCombine)

            For Each loItem As GSM01100Common.GSM01100StreamDTO In llistParamCmb
                If loItem IsNot Nothing Then
                    llistCmb.Add(loItem)
                Else
                    Exit For
                End If
            Next

            bsCmbModulId.DataSource = llistCmb

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcCls IsNot Nothing Then
                If lcCls.State <> ServiceModel.CommunicationState.Closed Then
                    lcCls.Close()
                End If
                lcCls = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub
#End Region

#End Region

#Region "Sub Form Conductor Transaction Code"

    ''' <summary>
    ''' Hands the grid the result of R_ConvertObjectToObject applied to the conductor's entity, both
    ''' typed as the same DTO.
    ''' </summary>
    Private Sub conTransactionCd_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conTransactionCd.R_ConvertToGridEntity
        Dim loCls As GSM01100ServiceRef.GSM01100DTO = CType(poEntity, GSM01100ServiceRef.GSM01100DTO)
        Dim loTemp As GSM01100ServiceRef.GSM01100DTO
        loTemp = R_Utility.R_ConvertObjectToObject(Of GSM01100ServiceRef.GSM01100DTO, GSM01100ServiceRef.GSM01100DTO)(loCls)
        poGridEntity = loTemp
    End Sub

    Private Sub conTransactionCd_R_Display(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conTransactionCd.R_Display

    End Sub

    ''' <summary>
    ''' Runs before R_ServiceSave, stamping the property currently selected in the combo and the
    ''' company, user and language captured at construction onto the record that is sent to the
    ''' server.
    ''' </summary>
    Private Sub conTransactionCd_R_Saving(ByRef poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conTransactionCd.R_Saving
        Dim loRec As GSM01100ServiceRef.GSM01100DTO = CType(poEntity, GSM01100ServiceRef.GSM01100DTO)

        With loRec
            ._CPROPERTY_ID = cmbProperty.SelectedValue
            ._CCOMPANY_ID = VAR_CCOMP_ID
            ._CUSER_ID = VAR_CUSER_ID
            ._CLANG_ID = VAR_CLANG_ID
        End With

    End Sub

    ''' <summary>
    ''' Only property, transaction code and language are sent to the server; every other field of
    ''' the grid entity is ignored, and the record returned replaces it.
    ''' </summary>
    Private Sub conTransactionCd_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conTransactionCd.R_ServiceGetRecord
        Dim loService As GSM01100ServiceRef.GSM01100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01100ServiceRef.IGSM01100Service, GSM01100ServiceRef.GSM01100ServiceClient)(R_FrontEnd.e_ServiceClientType.NormalClient, cService)
        Dim loRtn As New GSM01100ServiceRef.GSM01100DTO
        Dim loEx As New R_Exception

        Dim loRecValid As GSM01100ServiceRef.GSM01100DTO
        loRecValid = CType(poEntity, GSM01100ServiceRef.GSM01100DTO)

        Dim loResult As New GSM01100ServiceRef.GSM01100DTO
        Try
            loRtn = loService.Svc_R_GetRecord(New GSM01100ServiceRef.GSM01100DTO With {._CPROPERTY_ID = cmbProperty.SelectedValue, ._CTRANSACTION_CODE = loRecValid._CTRANSACTION_CODE, ._CLANG_ID = VAR_CLANG_ID})
            poEntityResult = loRtn
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> ServiceModel.CommunicationState.Closed Then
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
    ''' Sends the stamped entity with the conductor mode, so the server chooses between add and
    ''' edit, and returns the server's copy as the result.
    ''' </summary>
    Private Sub conTransactionCd_R_ServiceSave(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conTransactionCd.R_ServiceSave
        Dim loService As GSM01100ServiceRef.GSM01100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01100ServiceRef.IGSM01100Service, GSM01100ServiceRef.GSM01100ServiceClient)(R_FrontEnd.e_ServiceClientType.NormalClient, cService)
        Dim loEx As New R_Exception
        Dim loResult As New GSM01100ServiceRef.GSM01100DTO
        Try
            loResult = loService.Svc_R_Save(CType(poEntity, GSM01100ServiceRef.GSM01100DTO), peMode)

            If loResult IsNot Nothing Then

            End If

            poEntityResult = loResult
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> ServiceModel.CommunicationState.Closed Then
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
    ''' A name that is null, empty or only whitespace adds resource error PS001; setting plCancel
    ''' stops the conductor before saving, and the throw then shows the message.
    ''' </summary>
    Private Sub conTransactionCd_R_Validation(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conTransactionCd.R_Validation
        Dim loEx As New R_Exception

        Try
            If String.IsNullOrWhiteSpace(tbTransactionNm.Text) Then
                loEx.Add(R_Utility.R_GetError(GetType(GSM01100FrontResources.Resources_Dummy_Class), "PS001", Nothing, ""))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            plCancel = True
        End If

        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

    ''' <summary>
    ''' A blank or missing selection clears the bound form instead of refreshing, so the grid never
    ''' queries with an empty property id.
    ''' </summary>
    Private Sub cmbProperty_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbProperty.SelectedValueChanged
        If Not String.IsNullOrWhiteSpace(CType(cmbProperty.SelectedValue, String)) Then
            gvTransactionCode.R_RefreshGrid(cmbProperty.SelectedValue)
        Else
            bsForm.Clear()
        End If
    End Sub
End Class
