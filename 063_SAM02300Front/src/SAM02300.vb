' Lists the current user's generated report files in a grid and lets the user delete one, view it,
' or save a copy. The grid's list request goes to a streaming service, which returns byte chunks
' that are combined into records and mapped to service DTOs. Delete goes through the normal
' service. View and Copy To fetch the file bytes through the streaming service, keyed by report
' GUID and user ID. View writes the bytes to a temp file and stores its path in _FullFilePath,
' which the Crystal instantiate handler reads, so the path must be set before R_GetReport runs.
#Region "Imports"
Imports System.IO
Imports System.ServiceModel
Imports CrystalDecisions.CrystalReports.Engine
Imports R_Common
Imports R_FrontEnd
Imports SAM02300Common
Imports SAM02300Front.SAM02300ServiceRef
Imports SAM02300FrontResources
#End Region


Public Class SAM02300
#Region "Attributes"

    ''' <summary>
    ''' Normal service endpoint, used only by DoDelete; the list and file downloads use the
    ''' streaming endpoint below.
    ''' </summary>
    Private C_ServiceName As String = "SAM02300Service/SAM02300Service.svc"
    Private C_ServiceNameStream As String = "SAM02300Service/SAM02300StreamingService/SAM02300StreamingService.svc"
    Private _CUSERID As String
    ''' <summary>
    ''' Declared WithEvents so that _CrystalCls_R_InstantiateReport is wired to the
    ''' R_InstantiateReport event that R_GetReport raises.
    ''' </summary>
    Private WithEvents _CrystalCls As New CrystalClass
    ''' <summary>
    ''' Written by btnView_Click just before R_GetReport and read by the instantiate handler; Copy
    ''' To does not touch it.
    ''' </summary>
    Private _FullFilePath As String
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub
#End Region

#Region "Master Screens"
    ''' <summary>
    ''' Takes the user ID from the global state and passes it as the grid's refresh parameter; the
    ''' same value is reused by btnDelete_Click when it refreshes after a delete.
    ''' </summary>
    Private Sub SAM02300_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcMessage As String
        Dim loException As New R_Exception
        Dim loRes As New Resources_Dummy_Class

        Try
            _CUSERID = R_FrontEnd.R_GlobalVar.UserId

            gvReport.R_RefreshGrid(_CUSERID)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Collected errors are rethrown so the framework, not this form, reports them.
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Records are never locked; success is always reported so the framework carries on.
    ''' </summary>
    Private Sub SAM02300_R_LockUnlock(
                                        peLockUnlock As R_eLockUnlock,
                                        poEntity As Object,
                                        ByRef plSuccessLockUnlock As Boolean) _
                                        Handles Me.R_LockUnlock

        ' Not Using this Method
        plSuccessLockUnlock = True
    End Sub

#End Region

#Region "Grid Handle"
    Private Sub gvReport_R_ServiceDelete(poEntity As Object) Handles gvReport.R_ServiceDelete
        Dim loException As New R_Exception

        Try
            DoDelete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fills the grid with records for the user ID passed as poEntity.
    ''' </summary>
    Private Sub gvReport_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvReport.R_ServiceGetListRecord
        Dim lc_ServiceFacadeCallback As SAM02300StreamingServiceRef.SAM02300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02300StreamingServiceRef.ISAM02300StreamingService, SAM02300StreamingServiceRef.SAM02300StreamingServiceClient)(e_ServiceClientType.FortuneStream, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loResult As List(Of SAM02300DTOnon)
        Dim llstResult As New List(Of SAM02300ServiceRef.SAM02300DTO)
        Dim loRtn As IEnumerable(Of Byte())

        Try

            ' GetReportList takes no arguments, so the user ID travels in the streaming context
            ' under the key "CUSER_ID".
            R_Utility.R_SetStreamingContext("CUSER_ID", poEntity)
            Dim loMessage As System.ServiceModel.Channels.Message = lc_ServiceFacadeCallback.GetReportList()
            ' The reply is read as raw byte arrays and then merged by R_CombineData into
            ' SAM02300DTOnon records.
            loRtn = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)

            loResult = R_Utility.R_CombineData(Of SAM02300DTOnon)(loRtn)

            For Each loCandsate In loResult
                If loCandsate IsNot Nothing Then
                    ' The process date arrives as text and must be exactly eight digits in
                    ' yyyyMMdd order; any other form makes ParseExact throw, and the whole list
                    ' fails.
                    llstResult.Add(New SAM02300ServiceRef.SAM02300DTO With {._CREPORT_GUID = loCandsate.CREPORT_GUID _
                                                                            , ._CUSER_ID = loCandsate.CUSER_ID _
                                                                            , ._CPROGRAM_ID = loCandsate.CPROGRAM_ID _
                                                                            , ._CREPORT_NAME = loCandsate.CREPORT_NAME _
                                                                            , ._CREPORT_EXTENSION = loCandsate.CREPORT_EXTENSION _
                                                                            , ._IREPORT_STATUS = loCandsate.IREPORT_STATUS _
                                                                            , ._DREPORT_PROCESS_DATE = Date.ParseExact(loCandsate.CREPORT_PROCESS_DATE, "yyyyMMdd", Nothing) _
                                                                            , ._CPROGRAM_NAME = loCandsate.CPROGRAM_NAME})
                Else
                    ' A Nothing item ends the loop, so any records after it are not shown.
                    Exit For
                End If
            Next
            poListEntityResult = llstResult
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Function to Service Delete"
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim loEx As New R_Exception

        Try
            ' Answering No returns at once. Yes deletes the current row and then refreshes the
            ' grid with the stored user ID.
            If R_FrontEnd.R_RadMessageBox.Show("Are you sure want to delete this record?", _
                                            "Delete Confirmation", _
                                            MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            DoDelete(bsGvReport.Current)

            gvReport.R_RefreshGrid(_CUSERID)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Button handlers show errors in a message box instead of rethrowing them.
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Dim lcEXT As String
        Dim lcFileName As String
        Dim laByte As Byte()
        Dim loEx As New R_Exception

        Try
            ' The extension is lowercased, so "PDF" and "pdf" match the same branch below.
            lcEXT = CType(bsGvReport.Current, SAM02300ServiceRef.SAM02300DTO)._CREPORT_EXTENSION.ToLower

            ' The user ID plus a GUID in "N" format (32 hex digits, no hyphens) gives each view
            ' its own file, e.g. user ABC and extension pdf give "ABC_" + 32 hex digits + ".pdf".
            lcFileName = String.Concat(R_FrontEnd.R_GlobalVar.UserId, "_", Guid.NewGuid.ToString("N"), ".", lcEXT)
            _FullFilePath = String.Join(("\"), R_FrontEnd.R_GlobalVar.TemporaryPath, lcFileName)
            laByte = GetByteFile(bsGvReport.Current)

            ' If no bytes come back, nothing is written; the rpt path then finds no file, and the
            ' report stays unloaded.
            If laByte IsNot Nothing Then
                R_Utility.ConvertByteToFile(_FullFilePath, laByte)
            End If

            ' An rpt file opens in the Crystal viewer through the instantiate handler. A pdf file
            ' opens in the shell's default program. Any other extension is written to disk but not
            ' opened.
            If lcEXT = "rpt" Then
                With _CrystalCls
                    .R_ReportMode = R_eReportMode.ReportDocument
                    .R_CrystalOutput = R_FrontEnd.R_eCrystalOutputOption.CrystalViewer
                    .R_ReportTitle = ""
                    .R_GetReport()
                End With

            ElseIf lcEXT = "pdf" Then
                Process.Start(_FullFilePath)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub btnCopyTo_Click(sender As Object, e As EventArgs) Handles btnCopyTo.Click
        Dim loFile As SaveFileDialog = New SaveFileDialog()
        Dim lcEXT, lcFilters As String
        Dim larByte() As Byte
        Dim loEx As New R_Exception

        Try
            lcEXT = CType(bsGvReport.Current, SAM02300ServiceRef.SAM02300DTO)._CREPORT_EXTENSION.ToLower

            ' Filters exist only for pdf and rpt; for any other extension lcFilters stays Nothing.
            If lcEXT = "pdf" Then
                lcFilters = "PDF File|*.pdf"
            ElseIf lcEXT = "rpt" Then
                lcFilters = "CrystalReport File|*.rpt"
            End If


            With loFile
                .Filter = lcFilters
                .Title = "Save file"
                .DefaultExt = lcEXT
                ' The dialog result is not checked. Cancelling leaves FileName empty, and the
                ' whitespace test then skips the download.
                .ShowDialog()
                If Not String.IsNullOrWhiteSpace(.FileName) Then
                    larByte = GetByteFile(bsGvReport.Current)

                    If larByte IsNot Nothing Then
                        R_Utility.ConvertByteToFile(.FileName, larByte)
                    End If
                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

    End Sub

    ''' <summary>
    ''' Opens a new normal-service client on each call. An entity that is not a SAM02300DTO fails
    ''' the cast, and that error is rethrown to the caller.
    ''' </summary>
    Private Sub DoDelete(ByVal poEntity As Object)
        Dim lo_ServiceFacader As SAM02300ServiceRef.SAM02300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02300ServiceRef.ISAM02300Service, SAM02300ServiceRef.SAM02300ServiceClient)(e_ServiceClientType.FortuneNormal, C_ServiceName)

        Dim loException As New R_Exception

        Try
            Call lo_ServiceFacader.Svc_R_Delete(CType(poEntity, SAM02300ServiceRef.SAM02300DTO))
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Streaming Services"
    Private Function GetByteFile(ByVal poEntity As SAM02300ServiceRef.SAM02300DTO) As Byte()
        Dim lc_ServiceFacadeCallback As SAM02300StreamingServiceRef.SAM02300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02300StreamingServiceRef.ISAM02300StreamingService, SAM02300StreamingServiceRef.SAM02300StreamingServiceClient)(e_ServiceClientType.FortuneStream, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loResult As IEnumerable(Of SAM02300DTOnon)
        Dim llstResult As New List(Of SAM02300ServiceRef.SAM02300DTO)

        Try

            ' GetByteFile takes no arguments, so the report GUID and owner ID identify the file
            ' through the streaming context.
            R_Utility.R_SetStreamingContext("CREPORT_GUID", poEntity._CREPORT_GUID)
            R_Utility.R_SetStreamingContext("CUSER_ID", poEntity._CUSER_ID)
            Dim loMessage As System.ServiceModel.Channels.Message = lc_ServiceFacadeCallback.GetByteFile()
            loResult = R_StreamUtility(Of SAM02300DTOnon).ReadFromMessage(loMessage)

            ' Items are read until the first Nothing.
            For Each loCandsate In loResult

                If loCandsate IsNot Nothing Then

                    llstResult.Add(New SAM02300ServiceRef.SAM02300DTO With {._OREPORT_FILE = loCandsate.OREPORT_FILE})
                Else
                    Exit For
                End If
            Next

            ' Only the first item's file is returned. If no items arrived, FirstOrDefault yields
            ' Nothing, reading its member throws, and the catch below shows that error.
            Return llstResult.FirstOrDefault._OREPORT_FILE
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Errors are shown here rather than thrown, so callers only see a Nothing result and skip
        ' writing the file.
        If loException.Haserror Then
            R_DisplayException(loException)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Called during R_GetReport. It loads the report from the temp file only when the file exists;
    ''' otherwise poTargetReport is left as it came in.
    ''' </summary>
    Private Sub _CrystalCls_R_InstantiateReport(ByRef poTargetReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles _CrystalCls.R_InstantiateReport
        If Not String.IsNullOrWhiteSpace(_FullFilePath) And IO.File.Exists(_FullFilePath) Then
            Dim loTarget As New ReportDocument
            loTarget.Load(_FullFilePath)

            poTargetReport = loTarget
        End If

    End Sub
#End Region
End Class
