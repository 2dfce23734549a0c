' Lists activity approval records in a grid and lets the user edit them, save them and open a
' per-approval user form for the selected row. Initialisation loads the approval-option combo list
' and then the grid rows through a streaming service. Single-record reads and saves go through a
' separate handling service. Locking keys each record by company ID and approval code. Every
' service call creates its own proxy, closes it in Finally and gathers errors into an R_Exception
' that is thrown only after cleanup.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_FrontEnd
Imports BPM00500Front.BPM00500ServiceRef
Imports BPM00500Front.BPM00500StreamingServiceRef
Imports BPM00500Common
Public Class BPM00500
    Private Const cService As String = "BPM00500Service/BPM00500Service.svc"
    Private Const cStreamingService As String = "BPM00500Service/BPM00500StreamingService.svc"
    ''' <summary>
    ''' These three values are read from R_GlobalVar once, when the form object is built, and every
    ''' service call and saved record uses these copies.
    ''' </summary>
    Private VAR_CCOMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Private VAR_CUSER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Private VAR_CLANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    ''' <summary>
    ''' Errors from the title, combo and grid steps are collected and rethrown after the Try, so a
    ''' failure in the combo load skips the grid refresh and the button-state update.
    ''' </summary>
    Private Sub BPM00500_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lrResourceGVGP As New BPM00500FrontResources.Resources_Dummy_Class
        Dim loEx As New R_Exception
        Dim loActivityPar As New BPM00500DTO

        Try

            btnDetailUser.R_Title = R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_User", Nothing, "")
            GetCmbApprovalList()
            ' An empty DTO is enough here because the list handler ignores poEntity and sends only
            ' the stored company and user IDs.
            gvBPM00500.R_RefreshGrid(loActivityPar)

            ' The detail button is enabled only when at least one row loaded, since its
            ' before-open handler casts bsGvBPM00500.Current to read the selected row.
            If bsGvBPM00500.Count > 0 Then
                btnDetailUser.Enabled = True
            Else
                btnDetailUser.Enabled = False
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The lock and unlock paths build the same program, table and key values, so a record locked
    ''' here is released by the matching unlock.
    ''' </summary>
    Private Sub BPM00500_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim lrData As BPM00500DTO
        Dim lrLock As R_LockPar = New R_LockPar
        Dim lcRecordLock As R_LockingResult = New R_LockingResult
        Dim lcRecordUnlock As R_UnlockPar = New R_UnlockPar

        lrData = poEntity

        If poEntity IsNot Nothing Then
            If peLockUnlock = R_eLockUnlock.Lock Then
                lrLock.Company_Id = R_GlobalVar.CompId
                lrLock.User_Id = R_GlobalVar.UserId
                lrLock.Program_Id = "BPM00500"
                lrLock.Table_Name = "GSM_ACTIVITY_APPROVAL"
                ' The key joins company and approval code with a dash, so company C1 and code A01
                ' give C1-A01.
                lrLock.Key_Value = R_GlobalVar.CompId & "-" & lrData._CAPPROVAL_CODE

                lcRecordLock = R_LockingClient.R_Lock(lrLock)
            ElseIf peLockUnlock = R_eLockUnlock.Unlock Then
                lcRecordUnlock.Company_Id = R_GlobalVar.CompId
                lcRecordUnlock.User_Id = R_GlobalVar.UserId
                lcRecordUnlock.Program_Id = "BPM00500"
                lcRecordUnlock.Table_Name = "GSM_ACTIVITY_APPROVAL"
                lcRecordUnlock.Key_Value = R_GlobalVar.CompId & "-" & lrData._CAPPROVAL_CODE

                ' The unlock result is kept in the same variable as the lock result, so the
                ' success flag and the exception check below serve both paths.
                lcRecordLock = R_LockingClient.R_Unlock(lcRecordUnlock)
            End If

            ' When poEntity is Nothing, plSuccessLockUnlock is not assigned and keeps the value
            ' the caller passed in.
            plSuccessLockUnlock = lcRecordLock.IsSuccess
        End If

        If lcRecordLock.Exception IsNot Nothing Then
            lcRecordLock.Exception.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Fills the approval-option combo source from the streaming service, passing company and
    ''' language as the only filters.
    ''' </summary>
    Private Sub GetCmbApprovalList()

        Dim Proxy As BPM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00500StreamingService, BPM00500StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.Streaming, cStreamingService)
        Dim loEx As New R_Exception
        Dim loResult As List(Of BPM00500StreamDTO)
        Dim loRtn As New List(Of BPM00500StreamDTO)

        Dim loReturnStream As Message

        Dim byteResult As IEnumerable(Of Byte())

        Try
            Dim loData As New Dictionary(Of String, Object)
            loData("CCOMPANY_ID") = VAR_CCOMP_ID
            loData("CLANG_ID") = VAR_CLANG_ID
            ' The streaming operation takes no arguments, so its filters must be placed in the
            ' streaming context before the call.
            R_Utility.R_SetStreamingContext(loData)

            loReturnStream = Proxy.GetCmbApprovalList()

            ' The reply arrives as byte chunks that R_CombineData joins back into a list of stream
            ' DTOs.
            byteResult = R_StreamUtility(Of Byte()).ReadFromMessage(loReturnStream)
            loResult = R_Utility.R_CombineData(Of BPM00500StreamDTO)(byteResult)

            ' Rows are copied until the first Nothing entry, and everything after that entry is
            ' dropped.
            For Each Data As BPM00500StreamDTO In loResult
                If Data IsNot Nothing Then
                    loRtn.Add(Data)
                Else
                    Exit For
                End If
            Next
            bsCmbApproval.DataSource = loRtn

        Catch ex As Exception
            ' Unlike the grid handlers, this method has no FaultException(Of R_ServiceExceptions)
            ' branch, so a service fault is added as one exception instead of having its detail
            ' list copied.
            loEx.Add(ex)
        Finally
            ' A proxy that is already closed is only released, and any other proxy is closed
            ' first.
            If (Proxy IsNot Nothing) Then
                If (Proxy.State = ServiceModel.CommunicationState.Closed) Then
                    Proxy = Nothing
                Else
                    Proxy.Close()
                    Proxy = Nothing
                End If
            End If
        End Try
        ' Errors are thrown only after the Finally block has released the proxy.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Stamps the session's company, user and language onto the row being saved, then turns the
    ''' option text into its integer form.
    ''' </summary>
    Private Sub gvBPM00500_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode) Handles gvBPM00500.R_Saving
        Dim lrSaving As BPM00500DTO

        lrSaving = CType(poEntity, BPM00500DTO)
        With lrSaving
            ._CCOMPANY_ID = VAR_CCOMP_ID
            ._CUSER_ID = VAR_CUSER_ID
            ._CLANG_ID = VAR_CLANG_ID
            ' CInt turns an option text such as "2" into 2 and throws on text that is not numeric.
            ._IAPPROVAL_OPTION = CInt(._CAPPROVAL_OPTION)
        End With
    End Sub

    ''' <summary>
    ''' Loads the grid rows for the current company and user, mapping each stream DTO into the
    ''' grid's own DTO.
    ''' </summary>
    Private Sub gvBPM00500_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvBPM00500.R_ServiceGetListRecord
        Dim Proxy As BPM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00500StreamingService, BPM00500StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.Streaming, cStreamingService)
        Dim loEx As New R_Exception
        Dim loReturnStream As Message = Nothing
        Dim loResult As New List(Of BPM00500StreamDTO)
        Dim loRtn As New List(Of BPM00500DTO)
        Dim byteResult As IEnumerable(Of Byte())

        Try
            Dim loData As New Dictionary(Of String, Object)
            With loData
                .Item("CCOMPANY_ID") = VAR_CCOMP_ID
                .Item("CUSER_ID") = VAR_CUSER_ID
            End With
            R_Utility.R_SetStreamingContext(loData)

            loReturnStream = Proxy.GetActivityApprovalList()

            byteResult = R_StreamUtility(Of Byte()).ReadFromMessage(loReturnStream)
            loResult = R_Utility.R_CombineData(Of BPM00500StreamDTO)(byteResult)

            For Each Data As BPM00500StreamDTO In loResult
                If Data IsNot Nothing Then
                    loRtn.Add(New BPM00500DTO With {
                              ._CCOMPANY_ID = Data.CCOMPANY_ID,
                              ._CAPPROVAL_CODE = Data.CAPPROVAL_CODE,
                              ._CAPPROVAL_NAME = Data.CAPPROVAL_NAME,
                              ._CAPV_LOG_GRP = Data.CAPV_LOG_GRP,
                              ._IAPPROVAL_OPTION = Data.IAPPROVAL_OPTION,
                              ._CAPPROVAL_OPTION = Data.IAPPROVAL_OPTION,
                              ._CAPPROVAL_OPTION_NAME = Data.CAPPROVAL_OPTION_NAME,
                              ._CUPDATE_BY = Data.CUPDATE_BY,
                              ._DUPDATE_DATE = Data.DUPDATE_DATE,
                              ._CUPDATE_DATE = BIMASAKTI_LookUp.Common.setStringFromDateTime(Data.DUPDATE_DATE, BIMASAKTI_LookUp.DateTimeFormat.YearMonthDate)
                       })
                Else
                    ' As in the combo loader, mapping stops at the first Nothing entry.
                    Exit For
                End If
            Next

            poListEntityResult = loRtn
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' A service fault carries a list of server exceptions, and each one is copied into
            ' loEx so that all of them are reported.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (Proxy IsNot Nothing) Then
                If (Proxy.State = ServiceModel.CommunicationState.Closed) Then
                    Proxy = Nothing
                Else
                    Proxy.Close()
                    Proxy = Nothing
                End If
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Re-reads one record using only company ID and approval code as the key, and the returned DTO
    ''' replaces the grid entity.
    ''' </summary>
    Private Sub gvBPM00500_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvBPM00500.R_ServiceGetRecord
        Dim Proxy As BPM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00500Service, BPM00500ServiceClient)(R_FrontEnd.e_ServiceClientType.Handling, cService)
        Dim loRtn As New BPM00500DTO
        Dim loEx As New R_Exception
        Dim lrPar As BPM00500DTO = CType(poEntity, BPM00500DTO)
        Dim lrResult As New BPM00500DTO

        Try
            loRtn = Proxy.Svc_R_GetRecord(New BPM00500DTO With {
                                      ._CCOMPANY_ID = VAR_CCOMP_ID,
                                      ._CAPPROVAL_CODE = lrPar._CAPPROVAL_CODE})

            poEntityResult = loRtn

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (Proxy IsNot Nothing) Then
                If (Proxy.State = ServiceModel.CommunicationState.Closed) Then
                    Proxy = Nothing
                Else
                    Proxy.Close()
                    Proxy = Nothing
                End If
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends the whole entity together with the grid mode, and the DTO the service returns becomes
    ''' the grid's result.
    ''' </summary>
    Private Sub gvBPM00500_R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object) Handles gvBPM00500.R_ServiceSave
        Dim Proxy As BPM00500ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00500Service, BPM00500ServiceClient)(R_FrontEnd.e_ServiceClientType.Handling, cService)
        Dim loEx As New R_Exception
        Dim lresult As New BPM00500DTO

        Try
            lresult = Proxy.Svc_R_Save(CType(poEntity, BPM00500DTO), peGridMode)

            poEntityResult = lresult
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Proxy IsNot Nothing Then
                If Proxy.State = ServiceModel.CommunicationState.Closed Then
                    Proxy = Nothing
                Else
                    Proxy.Close()
                    Proxy = Nothing
                End If
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Passes the selected row's approval code and name to the BPM00110 form it creates.
    ''' </summary>
    Private Sub btnDetailUser_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnDetailUser.R_Before_Open_Form
        'Get Current Row
        Dim loData As New BPM00110ServiceRef.BPM00110DTO
        With loData
            ._CAPPROVAL_CODE = CType(bsGvBPM00500.Current, BPM00500DTO)._CAPPROVAL_CODE
            ._CAPPROVAL_NAME = CType(bsGvBPM00500.Current, BPM00500DTO)._CAPPROVAL_NAME

        End With

        poParameter = loData
        poTargetForm = New BPM00110
        ' After the first open, the button title changes from the "_User" text set at init to the
        ' "_ActivityApprovalUser" text.
        btnDetailUser.R_Title = R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_ActivityApprovalUser", Nothing, "")
    End Sub
End Class
