Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Builds a report from the screen's events: prepare, get the data, instantiate the report,
''' fill the sub-reports and parameters, then preview it, or export it to PDF when a file name
''' is given.
''' </summary>
Public Class CrystalClass
    ''' <summary>
    ''' Each event below fires in the order R_GetReport raises it. Its ByRef arguments let handlers
    ''' hand values back; for example, a handler of R_Prepare can set plCancel to stop the report,
    ''' or add errors to poErrorList to make R_GetReport throw.
    ''' </summary>
    Public Event R_Prepare(ByRef plCancel As Boolean, poErrorList As R_Exception)
    Public Event R_GetData(ByRef poData As Object)
    Public Event R_SetLanguageData(ByRef poData As Object)
    Public Event R_InstantiateReport(ByRef poTargetReport As ReportDocument)
    Public Event R_GetSubReportData(ByRef poData As Object, pcSubReportName As String)
    Public Event R_SetSubReportParameter(ByRef poMainReport As ReportDocument, pcSubReportName As String)
    Public Event R_SetParameter(ByRef poReport As ReportDocument)
    Public Event R_SetOutputOption(ByRef peCrystalOutputOption As R_eCrystalOutputOption)

    ''' <summary>
    ''' Only the preview window's caption uses this title. The PDF export path does not read it.
    ''' </summary>
    Public Property R_ReportTitle As String = ""
    ''' <summary>
    ''' When this is set, R_GetReport exports the report to PDF instead of previewing it.
    ''' </summary>
    Public Property R_UserAndFileName As String = ""
    ''' <summary>
    ''' Output of the PDF path. R_GetReport overwrites it on each export, so a caller can read the
    ''' file's location afterwards.
    ''' </summary>
    Public Property R_PdfFilePath As String = ""
    Public Property R_ReportMode As R_eReportMode
    Public Property R_CrystalOutput As R_eCrystalOutputOption
    ''' <summary>
    ''' Friend fields, so R_CrystalOptionButton in the same assembly can copy its own settings into
    ''' them when it builds an instance.
    ''' </summary>
    Friend _NoDataMessage As String
    Friend _ShowWithNoData As Boolean = True

    ''' <summary>
    ''' Runs the whole sequence once per call. Errors from the preparation step, and any exception
    ''' thrown by a handler, go to the caller; a cancel, a missing report or a refused empty result
    ''' just return.
    ''' </summary>
    Public Sub R_GetReport()
        Dim llCancel As Boolean
        Dim loEx As New R_Exception
        Dim loData As Object = Nothing
        Dim loReport As ReportDocument = Nothing

        RaiseEvent R_Prepare(llCancel, loEx)
        ' Errors gathered by the R_Prepare handlers are thrown here, before the cancel flag is
        ' read.
        loEx.ThrowExceptionIfErrors()
        If llCancel Then Exit Sub

        RaiseEvent R_GetData(loData)
        ' Data counts as empty when it is Nothing or a collection with Count 0. For example, an
        ' empty array or List stops here, while any other non-collection object passes through.
        If Not _ShowWithNoData AndAlso (loData Is Nothing OrElse (TypeOf loData Is ICollection AndAlso CType(loData, ICollection).Count = 0)) Then
            ' Shows the screen's own message if one was given, otherwise the shared "NoData"
            ' resource text.
            R_RadMessageBox.Show(If(String.IsNullOrEmpty(_NoDataMessage), R_FrontEndRes._GetMessage("NoData"), _NoDataMessage))
            Exit Sub
        End If
        RaiseEvent R_InstantiateReport(loReport)
        If loReport Is Nothing Then Exit Sub
        ' With Nothing, the report keeps whatever data source it already has.
        If loData IsNot Nothing Then loReport.SetDataSource(loData)
        ' A report's second table holds the captions in the user's language.
        If loReport.Database.Tables.Count > 1 Then
            Dim loLanguage As Object = Nothing
            RaiseEvent R_SetLanguageData(loLanguage)
            If loLanguage IsNot Nothing Then loReport.Database.Tables(1).SetDataSource(loLanguage)
        End If
        ' Each sub-report gets two calls: one for its data and one for its parameters. Both calls
        ' carry the sub-report's name so the handlers can tell the sub-reports apart.
        For Each loSub As ReportDocument In loReport.Subreports
            Dim loSubData As Object = Nothing
            RaiseEvent R_GetSubReportData(loSubData, loSub.Name)
            If loSubData IsNot Nothing Then loSub.SetDataSource(loSubData)
            ' Handlers get the main report, not the sub-report, together with the sub-report's
            ' name. Crystal lets parameter values be set on the main document for a named
            ' sub-report.
            RaiseEvent R_SetSubReportParameter(loReport, loSub.Name)
        Next
        ' Raised once, after the main, language and sub-report data sources are all set.
        RaiseEvent R_SetParameter(loReport)

        If Not String.IsNullOrEmpty(R_UserAndFileName) Then
            ' Example: a name of "u1_rpt" becomes "u1_rpt.pdf" under R_GlobalVar.TemporaryPath,
            ' replacing any earlier value of R_PdfFilePath.
            R_PdfFilePath = IO.Path.Combine(R_GlobalVar.TemporaryPath, R_UserAndFileName & ".pdf")
            loReport.ExportToDisk(ExportFormatType.PortableDocFormat, R_PdfFilePath)
            ' An export ends here, without raising R_SetOutputOption and without opening a viewer.
            Exit Sub
        End If
        ' The property is passed ByRef. Visual Basic copies a handler's new value back into
        ' R_CrystalOutput after the call.
        RaiseEvent R_SetOutputOption(R_CrystalOutput)
        ' The viewer is modal and disposed by Using when it closes, so R_GetReport does not return
        ' until the user closes the preview.
        Using loViewer As New Form With {.Text = R_ReportTitle, .Width = 900, .Height = 700}
            loViewer.Controls.Add(New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.ReportSource = loReport, .Dock = DockStyle.Fill})
            loViewer.ShowDialog()
        End Using
    End Sub
End Class

''' <summary>The print button of a screen: runs a CrystalClass through the same events.</summary>
Public Class R_CrystalOptionButton
    Inherits Telerik.WinControls.UI.RadButton

    ''' <summary>
    ''' Mirrors CrystalClass's events so that a screen handles these on the button rather than on
    ''' CrystalClass. R_SetOutputOption is not among them.
    ''' </summary>
    Public Event R_Prepare(ByRef plCancel As Boolean, poErrorList As R_Exception)
    Public Event R_GetData(ByRef poData As Object)
    Public Event R_SetLanguageData(ByRef poData As Object)
    Public Event R_InstantiateReport(ByRef poTargetReport As ReportDocument)
    Public Event R_GetSubReportData(ByRef poData As Object, pcSubReportName As String)
    Public Event R_SetSubReportParameter(ByRef poMainReport As ReportDocument, pcSubReportName As String)
    Public Event R_SetParameter(ByRef poReport As ReportDocument)

    Public Property R_ReportTitle As String
    Public Property R_NoDataMessage As String
    Public Property R_ShowMainReportWithNoData As Boolean = True
    Public Property R_ShowExportButton As Boolean
    Public Property R_ShowPrintButton As Boolean
    Public Property R_UseAppFontName As Boolean
    Private _Text As R_eText.R_TextCrystalButton

    Public Property R_Text As R_eText.R_TextCrystalButton
        Get
            Return _Text
        End Get
        Set(value As R_eText.R_TextCrystalButton)
            ' The caption is the resource message keyed by the enum member's name.
            _Text = value
            Text = R_FrontEndRes._GetMessage(value.ToString())
        End Set
    End Property

    Private WithEvents _Cls As CrystalClass

    ''' <summary>A print button the designer gives no text shows its R_Text caption ("Print").</summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' Passing _Text back through the property runs its setter, which fills Text from the
        ' resource.
        If String.IsNullOrEmpty(Text) Then R_Text = _Text
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        ' A new CrystalClass is built on each click. Assigning the WithEvents field attaches the
        ' Handles methods below to that new instance.
        _Cls = New CrystalClass With {.R_ReportTitle = R_ReportTitle, ._NoDataMessage = R_NoDataMessage, ._ShowWithNoData = R_ShowMainReportWithNoData}
        Try
            _Cls.R_GetReport()
        Catch ex As Exception
            ' Any exception from the run, including R_Exception lists from R_Prepare handlers, is
            ' shown through the button's form. This uses TryCast, so a form that is not an
            ' R_FormBase is passed as Nothing.
            R_FormBase._Display(TryCast(FindForm(), R_FormBase), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each handler re-raises the button's event with the same ByRef arguments. What the screen's
    ''' handlers assign therefore flows back into CrystalClass.
    ''' </summary>
    Private Sub _Prepare(ByRef plCancel As Boolean, poErrorList As R_Exception) Handles _Cls.R_Prepare
        RaiseEvent R_Prepare(plCancel, poErrorList)
    End Sub
    Private Sub _GetData(ByRef poData As Object) Handles _Cls.R_GetData
        RaiseEvent R_GetData(poData)
    End Sub
    Private Sub _SetLanguageData(ByRef poData As Object) Handles _Cls.R_SetLanguageData
        RaiseEvent R_SetLanguageData(poData)
    End Sub
    Private Sub _Instantiate(ByRef poTargetReport As ReportDocument) Handles _Cls.R_InstantiateReport
        RaiseEvent R_InstantiateReport(poTargetReport)
        ' Copies the title again after the screen's handler has run. A title set while
        ' instantiating the report is then used by the viewer.
        _Cls.R_ReportTitle = R_ReportTitle
    End Sub
    Private Sub _GetSubData(ByRef poData As Object, pcSubReportName As String) Handles _Cls.R_GetSubReportData
        RaiseEvent R_GetSubReportData(poData, pcSubReportName)
    End Sub
    Private Sub _SetSubPar(ByRef poMainReport As ReportDocument, pcSubReportName As String) Handles _Cls.R_SetSubReportParameter
        RaiseEvent R_SetSubReportParameter(poMainReport, pcSubReportName)
    End Sub
    Private Sub _SetPar(ByRef poReport As ReportDocument) Handles _Cls.R_SetParameter
        RaiseEvent R_SetParameter(poReport)
    End Sub
End Class
