''' <summary>
''' Sends data to the upload service (IR_ProcessAndUploadService) in parts and has the named
''' back class process it: a file to attach, or a batch of records. A batch runs on the given
''' BackgroundWorker, shows its progress, and ends in ProcessComplete or ProcessError.
''' </summary>
Public Class R_ProcessAndUploadClient
    Friend Const C_ServiceName As String = "R_ProcessAndUploadService.svc"
    ''' <summary>
    ''' Bytes per uploaded part. For example, 2,500,000 bytes go as three parts: 1,000,000,
    ''' 1,000,000 and 500,000.
    ''' </summary>
    Private Const C_ChunkSize As Integer = 1000000

    Public Event ProcessComplete(pcKeyGuid As String, poProcessResultMode As eProcessResultMode)
    Public Event ProcessError(pcKeyGuid As String, ex As R_Exception)

    Private ReadOnly _Worker As BackgroundWorker
    Private ReadOnly _ProgressBar As Telerik.WinControls.UI.RadProgressBar
    Private ReadOnly _Label As Control
    ''' <summary>
    ''' _Command, _Data and _Count hold one batch between R_BatchProcess and the worker's handlers.
    ''' Starting another batch before _Completed overwrites them.
    ''' </summary>
    Private _Command As R_UploadCommand
    Private _Data As Byte()
    Private _Count As Integer

    Public Sub New(poWorker As BackgroundWorker, Optional poProgressBar As Telerik.WinControls.UI.RadProgressBar = Nothing, Optional poLabel As Control = Nothing)
        _Worker = poWorker
        _ProgressBar = poProgressBar
        _Label = poLabel
    End Sub

    ''' <summary>Uploads the file at FilePath and has ClassName's R_AttachFile store it; waits for the end.</summary>
    Public Sub R_AttachFile(poPar As R_UploadPar)
        Dim loEx As New R_Exception
        Dim loCommand As R_UploadCommand = _NewCommand(poPar.COMPANY_ID, poPar.USER_ID, poPar.ClassName, poPar.UserParameters, eUploadType.AttachFile)
        loCommand.File = poPar.File
        Try
            ' The parts are stored under the key plus "_1", while the process command keeps the
            ' bare key. No progress is reported. Faults from reading the file or from the service
            ' are collected in loEx and thrown once below.
            _Send(loCommand, R_Utility.GetByteFromFile(poPar.FilePath), "_1", Nothing)
        Catch ex As Exception
            R_ServiceClientWrapper._AddFault(loEx, ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Starts the batch of piCount records in the background and returns its key at once.
    ''' </summary>
    Public Function R_BatchProcess(poPar As R_BatchParameter, piCount As Integer) As String
        _Command = _NewCommand(poPar.COMPANY_ID, poPar.USER_ID, poPar.ClassName, poPar.UserParameters, eUploadType.BatchProcess)
        _Data = R_Utility.Serialize(poPar.BigObject)
        _Count = piCount
        ' The handlers are added on every call and removed only in _Completed, so one worker runs
        ' one batch at a time.
        _Worker.WorkerReportsProgress = True
        AddHandler _Worker.DoWork, AddressOf _DoWork
        AddHandler _Worker.ProgressChanged, AddressOf _ProgressChanged
        AddHandler _Worker.RunWorkerCompleted, AddressOf _Completed
        _ShowProgress(0, R_FrontEndRes._GetMessage("Uploading"))
        ' The worker reports on the context current here; R_Start installs none, so give the form thread's.
        Dim loPrevious As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Try
            _Worker.RunWorkerAsync()
        Finally
            Threading.SynchronizationContext.SetSynchronizationContext(loPrevious)
        End Try
        ' Returned at once while the worker goes on; the same key later reaches ProcessComplete or
        ' ProcessError.
        Return _Command.Key.KEY_GUID
    End Function

    ''' <summary>The errors the back class wrote for the batch with this key.</summary>
    Public Function R_GetErrorProcess(poKey As R_UploadAndProcessKey) As List(Of R_ErrorStatusReturn)
        Dim loEx As New R_Exception
        Dim loRtn As New List(Of R_ErrorStatusReturn)
        Dim loSvc As IR_ProcessAndUploadService = Nothing
        Dim lcGuid As String = poKey.KEY_GUID
        Try
            loSvc = R_ServiceClientWrapper._CreateChannel(Of IR_ProcessAndUploadService)(C_ServiceName)
            ' The service takes "key|page|size"; page 0 answers the number of errors.
            poKey.KEY_GUID = lcGuid & "|0|0"
            ' The error count is read from SeqNo of the first entry of the page-0 answer. For
            ' example, 3 errors lead to a second request for "key|1|3", which returns all three in
            ' one page. A count of 0 returns the empty list.
            Dim lnCount As Integer = loSvc.Svc_R_GetErrorProcess(poKey)(0).SeqNo
            If lnCount > 0 Then
                poKey.KEY_GUID = lcGuid & "|1|" & lnCount
                loRtn = loSvc.Svc_R_GetErrorProcess(poKey)
            End If
        Catch ex As Exception
            R_ServiceClientWrapper._AddFault(loEx, ex)
        Finally
            R_ServiceClientWrapper._Close(loSvc)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Private Shared Function _NewCommand(pcCompId As String, pcUserId As String, pcClassName As String, poUserPar As List(Of R_KeyValue), peType As eUploadType) As R_UploadCommand
        Dim loCommand As R_UploadCommand
        loCommand.Key.COMPANY_ID = pcCompId
        loCommand.Key.USER_ID = pcUserId
        ' A new GUID per command gives every upload and its processing their own key.
        loCommand.Key.KEY_GUID = Guid.NewGuid().ToString()
        loCommand.ClassName = pcClassName
        ' A Nothing parameter list is sent as an empty list.
        loCommand.UserParameters = If(poUserPar, New List(Of R_KeyValue))
        loCommand.UploadType = peType
        Return loCommand
    End Function

    ''' <summary>Uploads the data in parts under the key (plus pcSuffix), then processes it.</summary>
    Private Shared Sub _Send(poCommand As R_UploadCommand, poData As Byte(), pcSuffix As String, poProgress As Action(Of Integer))
        Dim loSvc As IR_ProcessAndUploadService = Nothing
        Dim loPart As R_UploadData
        Dim loParts As List(Of KeyValuePair(Of Integer, Byte())) = _Split(poData, C_ChunkSize)
        Try
            loSvc = R_ServiceClientWrapper._CreateChannel(Of IR_ProcessAndUploadService)(C_ServiceName)
            loPart.Key = poCommand.Key
            loPart.Key.KEY_GUID &= pcSuffix
            For Each loItem As KeyValuePair(Of Integer, Byte()) In loParts
                loPart.SEQ_NO = loItem.Key
                loPart.DATA = loItem.Value
                loSvc.Svc_R_UploadData(loPart)
                ' Uploading reports at most 90 percent, for example 30, 60 and 90 for three parts.
                ' 100 is shown only by _Completed.
                If poProgress IsNot Nothing Then poProgress(CInt(90 * loItem.Key / loParts.Count))
            Next
            loSvc.Svc_R_ProcessData(poCommand)
        Finally
            R_ServiceClientWrapper._Close(loSvc)
        End Try
    End Sub

    ''' <summary>
    ''' Parts are numbered from 1. Empty data still gives one part: the loop bound is Max(-1, 0) =
    ''' 0, so it runs once and makes an empty array, which is sent as part 1.
    ''' </summary>
    Friend Shared Function _Split(poData As Byte(), pnSize As Integer) As List(Of KeyValuePair(Of Integer, Byte()))
        Dim loRtn As New List(Of KeyValuePair(Of Integer, Byte()))
        Dim lnSeq As Integer = 0
        For lnStart As Integer = 0 To Math.Max(poData.Length - 1, 0) Step pnSize
            Dim loPart(Math.Min(pnSize, poData.Length - lnStart) - 1) As Byte
            Array.Copy(poData, lnStart, loPart, 0, loPart.Length)
            lnSeq += 1
            loRtn.Add(New KeyValuePair(Of Integer, Byte())(lnSeq, loPart))
        Next
        Return loRtn
    End Function

    Private Sub _DoWork(sender As Object, e As DoWorkEventArgs)
        _Send(_Command, _Data, "", Sub(pnPercent) _Worker.ReportProgress(pnPercent))
        ' Runs on the worker thread: after processing, any error row written by the back class
        ' makes the result Fail. An exception thrown here arrives in _Completed as e.Error.
        e.Result = If(R_GetErrorProcess(_Command.Key).Count > 0, eProcessResultMode.Fail, eProcessResultMode.Success)
    End Sub

    Private Sub _ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        ' The label shows the Processing text with the batch's record count; the bar shows the
        ' reported percentage.
        _ShowProgress(e.ProgressPercentage, String.Format(R_FrontEndRes._GetMessage("Processing"), _Count))
    End Sub

    Private Sub _Completed(sender As Object, e As RunWorkerCompletedEventArgs)
        ' The handlers are removed first, so the next R_BatchProcess on this worker does not run
        ' them twice.
        RemoveHandler _Worker.DoWork, AddressOf _DoWork
        RemoveHandler _Worker.ProgressChanged, AddressOf _ProgressChanged
        RemoveHandler _Worker.RunWorkerCompleted, AddressOf _Completed
        ' What the screen's handler throws (the rows' errors) is shown with the framework's error display.
        Try
            If e.Error IsNot Nothing Then
                Dim loEx As New R_Exception
                R_ServiceClientWrapper._AddFault(loEx, e.Error)
                _ShowProgress(0, "")
                RaiseEvent ProcessError(_Command.Key.KEY_GUID, loEx)
            Else
                _ShowProgress(100, R_FrontEndRes._GetMessage("Done"))
                RaiseEvent ProcessComplete(_Command.Key.KEY_GUID, CType(e.Result, eProcessResultMode))
            End If
        Catch ex As Exception
            ' Errors from the ProcessError or ProcessComplete handlers are shown on the form of
            ' the progress bar, or of the label when there is no bar. When neither control is
            ' given, or the form is not an R_FormBase, _Display gets Nothing.
            R_FormBase._Display(TryCast(If(CType(_ProgressBar, Control), _Label)?.FindForm(), R_FormBase), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each control is updated only when it was given to the constructor.
    ''' </summary>
    Private Sub _ShowProgress(pnPercent As Integer, pcText As String)
        If _ProgressBar IsNot Nothing Then _ProgressBar.Value1 = pnPercent
        If _Label IsNot Nothing Then _Label.Text = pcText
    End Sub
End Class
