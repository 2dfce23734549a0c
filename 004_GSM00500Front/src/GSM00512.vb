' Shows the users of one department in a multi-select grid and submits the ticked users as a batch
' job to the back end. Initialisation from the master form stores the company, user, department
' and property ids, fills the department boxes and refreshes the grid. The grid's list handler
' streams the user rows from the service and maps them to grid rows. The process button confirms,
' filters the ticked rows and starts a batch process whose completion and error callbacks report
' the outcome. On closing, the owner form's user grid is refreshed for the same department and
' property id, and GCPROPERTY_ID carries that id from initialisation to the list, process and
' close steps.
Imports Telerik.WinControls.UI
Imports R_FrontEnd
Imports R_Common
Imports GSM00500Common
Imports System.ServiceModel

Public Class GSM00512
    ''' <summary>
    ''' Streaming endpoint used both when initialising the form and when loading the grid list.
    ''' </summary>
    Private Const cServiceNameStreaming As String = "GSM00500Service/GSM00500StreamingService.svc"
    Private Const cServiceNameUser As String = "GSM00500Service/GSM00510Service.svc"

    Private lcCompId As String
    Private lcUserId As String
    Private lcDeptCode As String
    ''' <summary>
    ''' Empty until R_Init_From_Master runs; the streaming context, the batch user parameters and
    ''' the owner refresh all read it afterwards, so those steps need initialisation to have
    ''' happened first.
    ''' </summary>
    Dim GCPROPERTY_ID As String = ""

    ''' <summary>
    ''' Assumes the owner is a GSM00510. Its user grid is refreshed only when a department code is
    ''' shown, so a blank code leaves the owner grid as it was.
    ''' </summary>
    Private Sub GSM00512_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        Dim lcobj As GSM00510
        If Me.Owner IsNot Nothing Then
            lcobj = CType(Me.Owner, GSM00510)
            If Not String.IsNullOrWhiteSpace(Me.txtDeptCode.Text) Then
                CType(Me.Owner, GSM00510).gvUser.R_RefreshGrid(New GSM00510ServiceRef.GSM00510DTO With {._cCompanyId = R_FrontEnd.R_GlobalVar.CompId, ._CPROPERTY_ID = GCPROPERTY_ID, ._cDeptCode = Me.txtDeptCode.Text})
                ''1. cari list user berdasarkan dept code 
            End If
            lcobj = Nothing
        End If
    End Sub

    ''' <summary>
    ''' poParameter is typed Object, so its members are resolved at run time; the passed object must
    ''' expose the company, user, department, department name and property id members read below.
    ''' </summary>
    Private Sub GSM00512_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As R_Exception
        Dim loClientStreaming As GSM00500StreamingServiceRef.GSM00500StreamingServiceClient

        'call service
        loClientStreaming = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500StreamingServiceRef.IGSM00500StreamingService, GSM00500StreamingServiceRef.GSM00500StreamingServiceClient)(e_ServiceClientType.StreamingService,
                                                                                                                                                                           cServiceNameStreaming)
        loEx = New R_Exception

        Try
            ' Stored before the grid refresh because the list handler reads this field for its
            ' streaming context.
            GCPROPERTY_ID = poParameter._CPROPERTY_ID

            lcCompId = poParameter._cCompanyId
            lcUserId = poParameter._cUserId
            lcDeptCode = poParameter._cDeptCode
            txtDeptCode.Text = poParameter._cDeptCode
            txtDeptName.Text = poParameter._cDeptName

            Dim loparam As New GSM00500StreamingServiceRef.GSM00511DTO
            With loparam
                ._cDeptCode = poParameter._cDeptCode
                ._cCompanyId = poParameter._cCompanyId
                ._CPROPERTY_ID = GCPROPERTY_ID
            End With
            ' The list handler casts its entity to this same GSM00511DTO type and reads its
            ' department code.
            gvUserMultiple.R_RefreshGrid(loparam)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClientStreaming IsNot Nothing Then
                If loClientStreaming.State <> ServiceModel.CommunicationState.Closed Then
                    loClientStreaming.Close()
                End If
                loClientStreaming = Nothing
            End If
        End Try

        ' Errors are collected and thrown only after the Finally block, so the client is closed
        ' before any exception leaves the method.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Loads the grid rows by streaming them from the service, combining the received byte chunks
    ''' into DTOs and copying each DTO into a grid-side DTO.
    ''' </summary>
    Private Sub gvUserMultiple_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvUserMultiple.R_ServiceGetListRecord
        Dim lcloClient As GSM00500StreamingServiceRef.GSM00500StreamingServiceClient
        Dim loEntity As GSM00500StreamingServiceRef.GSM00511DTO
        Dim loEx As R_Exception

        lcloClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00500StreamingServiceRef.IGSM00500StreamingService, GSM00500StreamingServiceRef.GSM00500StreamingServiceClient)(e_ServiceClientType.Streaming,
                                                                                                                                                      cServiceNameStreaming)


        loEntity = DirectCast(poEntity, GSM00500StreamingServiceRef.GSM00511DTO)
        loEx = New R_Exception
        Dim loRtn As New List(Of GSM00500StreamingServiceRef.GSM00511DTO)

        Try
            ' getListOfUserMultiple takes no arguments, so the property id and department code are
            ' passed as streaming context entries set just before the call.
            R_Common.R_Utility.R_SetStreamingContext("CPROPERTY_ID", GCPROPERTY_ID)
            R_Common.R_Utility.R_SetStreamingContext("cDeptCode", loEntity._cDeptCode)
            Dim stream = lcloClient.getListOfUserMultiple()
            ''disini read stream dari service
            Dim loReturn As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(stream)

            ' Joins the streamed byte arrays into one typed list of streaming DTOs.
            Dim loResultList As List(Of GSM00500Common.GSM00511StreamingDTO) = R_Common.R_Utility.R_CombineData(Of GSM00500Common.GSM00511StreamingDTO)(loReturn)

            Dim x As Integer = 1

            ' Stops at the first Nothing entry: for results A, B, Nothing, C only A and B become
            ' grid rows.
            For Each lo In loResultList
                If lo IsNot Nothing Then
                    loRtn.Add(New GSM00500StreamingServiceRef.GSM00511DTO With {._cUserId = lo.cUserId,
                                                                                ._cUserName = lo.cUserName,
                                                                                ._lSelected = lo.lSelected,
                                                                                ._cPosition = lo.cPosition,
                                                                                ._lExist = lo.lExist})
                    x += 1
                Else
                    Exit For
                End If
            Next
            ' Set only on success; on any failure the result stays unassigned and the collected
            ' errors are thrown after the client is closed.
            poListEntityResult = loRtn

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcloClient IsNot Nothing Then
                If lcloClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcloClient.Close()
                End If
                lcloClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the process button enabled only while the grid reports that it has data.
    ''' </summary>
    Private Sub conGrid_R_SetHasData(plEnable As Boolean) Handles conGrid.R_SetHasData
        btnProcess.Enabled = plEnable
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The single-record fetch makes no service call and returns the row it was given.
    ''' </summary>
    Private Sub gvUserMultiple_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles gvUserMultiple.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

    ''' <summary>
    ''' Rows whose _lExist cell holds True are drawn in red with fill; False or Nothing leave the
    ''' default formatting.
    ''' </summary>
    Private Sub gvUserMultiple_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles gvUserMultiple.RowFormatting
        Dim temp As Object
        temp = e.RowElement.RowInfo.Cells("_lExist").Value

        Select Case temp
            Case True
                e.RowElement.ForeColor = Color.Red
                e.RowElement.DrawFill = True
        End Select
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, sends the ticked users as one batch to the back-end class named
    ''' below. The outcome arrives later through ProcessComplete or ProcessError.
    ''' </summary>
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim lcResult As String
        Dim loPar As R_BatchParameter
        Dim laError As New R_Exception
        Dim loResult As List(Of GSM00500Common.GSM00500CommonDTO)
        ' The binding source's list must be a List(Of GSM00511DTO) for this cast to succeed.
        Dim loParam As List(Of GSM00500StreamingServiceRef.GSM00511DTO) = CType(bsMultiple.List, List(Of GSM00500StreamingServiceRef.GSM00511DTO))
        Dim loUploadClient As R_FrontEnd.R_ProcessAndUploadClient
        Dim lcParam As R_KeyValue
        Dim loUserParam As New List(Of R_KeyValue)
        loResult = New List(Of GSM00500Common.GSM00500CommonDTO)

        Try
            Select Case MsgBox(R_Common.R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "_msgBox"), vbYesNo, R_Common.R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "_ImportData"))
                Case vbNo
                Case vbYes
                    ' Only ticked rows go forward; with none ticked the PSSELECT error is raised
                    ' and no batch starts.
                    Dim loFilter = (From loQuery In loParam
                                    Where loQuery._lSelected
                                    Select loQuery).ToList()

                    If loFilter.Count = 0 Then
                        laError.Add(R_Common.R_Utility.R_GetError(GetType(GSM00500FrontResources.Resources_Dummy_Class), "PSSELECT"))
                        Exit Select
                    End If

                    ' The three user parameters are the logged-in user id, the property id and the
                    ' shown department code.
                    With lcParam
                        .Key = "cUserId"
                        .Value = R_FrontEnd.R_GlobalVar.UserId
                    End With
                    loUserParam.Add(lcParam)

                    With lcParam
                        .Key = "CPROPERTY_ID"
                        .Value = GCPROPERTY_ID
                    End With
                    loUserParam.Add(lcParam)

                    With lcParam
                        .Key = "cDeptCode"
                        .Value = txtDeptCode.Text
                    End With
                    loUserParam.Add(lcParam)

                    loUploadClient = New R_FrontEnd.R_ProcessAndUploadClient(bgw, Nothing, Nothing)
                    ' Callbacks are attached before the batch starts, so completion and errors
                    ' reach this form.
                    AddHandler loUploadClient.ProcessError, AddressOf ProcessError
                    AddHandler loUploadClient.ProcessComplete, AddressOf ProcessComplete

                    ' Each ticked row contributes only its user id, so three ticked rows give
                    ' three DTOs and a record count of 3.
                    loResult = (From x In loFilter Select New GSM00500Common.GSM00500CommonDTO With {.cUserId = x._cUserId}).ToList()

                    With loPar
                        .COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                        .USER_ID = R_FrontEnd.R_GlobalVar.UserId

                        .ClassName = "GSM00500Back.GSM00510Cls"
                        .BigObject = loResult
                        .UserParameters = loUserParam
                    End With

                    lcResult = loUploadClient.R_BatchProcess(loPar, loResult.Count)
            End Select
        Catch ex As Exception
            laError.Add(ex)
        End Try

        If laError.Haserror Then
            R_DisplayException(laError)
        End If
    End Sub


    ''' <summary>
    ''' On success, shows a message and closes the form, which in turn refreshes the owner grid. On
    ''' failure, a new client fetches the per-record errors stored under the batch key guid, and
    ''' each error is reported with its sequence number.
    ''' </summary>
    Private Sub ProcessComplete(ByVal pcKeyGuid As String, ByVal poProcessResultMode As R_Common.eProcessResultMode)
        Dim loEx As New R_Exception

        Select Case poProcessResultMode
            Case R_Common.eProcessResultMode.Sukses
                R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(GSM00500FrontResources.Resources_Dummy_Class), "ProcessComplete"), "Message")
                Me.Close()
            Case R_Common.eProcessResultMode.Gagal
                Dim llProcessResult As R_UploadAndProcessKey
                Dim lcProcessResult As List(Of R_ErrorStatusReturn)
                Dim lcClientTask As R_FrontEnd.R_ProcessAndUploadClient = New R_FrontEnd.R_ProcessAndUploadClient(bgw, Nothing, Nothing)


                Try
                    With llProcessResult
                        .COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                        .USER_ID = R_FrontEnd.R_GlobalVar.UserId
                        .KEY_GUID = pcKeyGuid
                    End With

                    ' The lookup is keyed by company, user and the guid of the failed batch.
                    lcProcessResult = lcClientTask.R_GetErrorProcess(llProcessResult)

                    For Each item As R_ErrorStatusReturn In lcProcessResult
                        loEx.Add(item.SeqNo.ToString, item.ErrorMessage)
                    Next

                Catch ex As Exception
                    loEx.Add(ex)
                End Try

                If loEx.Haserror Then
                    R_DisplayException(loEx)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Flattens every error, and any details it has, into one exception so they all show in a
    ''' single display.
    ''' </summary>
    Private Sub ProcessError(ByVal pcKeyGuid As String, ByVal ex As R_Common.R_Exception)
        Dim loEx As New R_Exception

        If ex.Haserror Then
            For Each loError As R_Error In ex.ErrorList
                loEx.Add(loError.ErrNo, loError.ErrDescp)

                If loError.HasErrorDetail Then
                    For Each loErrorDetail As R_ErrorDetail In loError.ErrorDetails
                        loEx.Add(loErrorDetail.ErrNo, loErrorDetail.ErrDescp)
                    Next
                End If
            Next
        End If

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

End Class
