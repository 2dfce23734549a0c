' Builds a Crystal Reports document from an .rpt template and exports it to a file, pulling every
' input from its event handlers. GetReport first lets an R_Prepare handler cancel through
' _Prepare, then asks R_InstantiateReport for the template name and loads that template from
' R_ReportTemplateFilePath. Data events then fill table 0 of the main report and of each
' subreport, with any second table filled from the language events. After the parameter events and
' a font pass, it exports as PDF or Crystal format into the same folder under R_CrystalFileName.
' Errors along the way are collected in an R_Exception and raised only after the report document
' has been closed and disposed.
Imports System.IO
Imports System.Drawing
Imports CrystalDecisions.ReportAppServer.DataDefModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports R_Common
Imports R_ExternalException

Namespace Reporting
    Partial Public Class R_CrystalClass
        Implements R_ICrystalClass

#Region "Private Data"
        ''' <summary>
        ''' Defaults to Rpt. GetReport reads it once at the start, and only Pdf and Rpt produce an
        ''' output file.
        ''' </summary>
        Private _CrystalOutput As R_eReportOutput = R_eReportOutput.Rpt
        Private _CrystalFileName As String
        ''' <summary>
        ''' Folder used both to find the &lt;name&gt;.rpt template and to write the exported file.
        ''' </summary>
        Private _ReportTemplateFilePath As String
#End Region

#Region "Property"
        Public Property R_CrystalOutput() As R_eReportOutput Implements R_ICrystalClass.R_CrystalOutput
            Get
                Return _CrystalOutput
            End Get
            Set(ByVal value As R_eReportOutput)
                _CrystalOutput = value
            End Set
        End Property

        Public Property R_CrystalFileName() As String Implements R_ICrystalClass.R_CrystalFileName
            Get
                Return Me._CrystalFileName
            End Get
            Set(ByVal value As String)
                Me._CrystalFileName = value
            End Set
        End Property

        Public Property R_ReportTemplateFilePath() As String Implements R_ICrystalClass.R_ReportTemplateFilePath
            Get
                Return Me._ReportTemplateFilePath
            End Get
            Set(ByVal value As String)
                Me._ReportTemplateFilePath = value
            End Set
        End Property
#End Region

#Region "R_ICrystalClass Implementation"

#Region "Events"

        ''' <summary>
        ''' A handler may set plCancel or add errors to poMessageContainer, and either one makes
        ''' _Prepare return False.
        ''' </summary>
        Public Event R_Prepare(ByRef plCancel As Boolean, poMessageContainer As R_Exception) Implements R_ICrystalClass.R_Prepare
        Public Event R_GetData(ByRef poDatasource As Object) Implements R_ICrystalClass.R_GetData
        Public Event R_SetLanguageData(ByRef poDatasource As Object) Implements R_ICrystalClass.R_SetLanguageData
        Public Event R_SetParameter(ByRef poReport As ReportDocument)
        Public Event R_SetSubReportParameter(ByRef poReport As ReportDocument, ByVal subReportID As String)
        ''' <summary>
        ''' The handler fills poNameReport with the template name without extension, because ".rpt"
        ''' is appended by GetReport.
        ''' </summary>
        Public Event R_InstantiateReport(ByRef poNameReport As String) Implements R_ICrystalClass.R_InstantiateReport
        Public Event R_GetSubReportData(ByRef poDatasource As Object, ByVal subReportID As String) Implements R_ICrystalClass.R_GetSubReportData
        Public Event R_SetSubReportLanguageData(ByRef poDatasource As Object, ByVal subReportID As String) Implements R_ICrystalClass.R_SetSubReportLanguageData

#End Region

#Region "Method"

        Public Sub GetReport() Implements R_ICrystalClass.GetReport
            Dim lcReportPath As String
            Dim loException As New R_Exception
            Dim loDatasource As Object = Nothing
            Dim leCrystalType As R_eReportOutput = R_CrystalOutput
            Dim loLanguageDatasource As Object = Nothing

            Try
                ' A cancel from the R_Prepare handler ends the call here without raising anything.
                ' An error it records or throws is raised to the caller.
                If _Prepare() = False Then
                    Exit Sub
                End If

                Dim lcReportname As String = String.Empty
                RaiseEvent R_InstantiateReport(lcReportname)

                ' With folder "C:\Tpl" and name "Sales" the path is "C:\Tpl\Sales.rpt". A handler
                ' that leaves the name empty gives "C:\Tpl\.rpt", which normally fails the
                ' existence check below.
                lcReportPath = Path.Combine(R_ReportTemplateFilePath, lcReportname & ".rpt")
                If Not File.Exists(lcReportPath) Then
                    Throw New Exception(R_ExternalException.R_GetClassError("EBC013", "", "", "").ErrDescp)
                End If
                _ReportDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                _ReportDoc.FileName = lcReportPath

                If _ReportDoc IsNot Nothing Then
                    ' The locale is set to English on every call, so the Indonesian and Japanese
                    ' branches of _SetCultureReport are not reached from here.
                    _SetCultureReport(eCulture.English)
                    RaiseEvent R_GetData(loDatasource)

                    ' Subreports are filled before the main report. Table 0 of each subreport
                    ' takes the R_GetSubReportData result for that subreport's name, and a table
                    ' 1, if present, takes language data that must not be empty.
                    If _ReportDoc.Subreports.Count > 0 Then
                        For Each Item As CrystalDecisions.CrystalReports.Engine.ReportDocument In _ReportDoc.Subreports
                            Dim obj As Object = Nothing
                            'Sub Report
                            If Item.Database.Tables.Count > 0 Then
                                RaiseEvent R_GetSubReportData(obj, Item.Name)
                                Item.Database.Tables(0).SetDataSource(obj)
                                Item.Refresh()
                            End If
                            If Item.Database.Tables.Count > 1 Then
                                Dim objlang As Object = Nothing
                                RaiseEvent R_SetSubReportLanguageData(objlang, Item.Name)
                                ' Count is resolved late-bound on Object, so the language source
                                ' must expose a Count member, such as a list or collection.
                                If objlang Is Nothing OrElse objlang.Count = 0 Then
                                    Throw New Exception(R_ExternalException.R_GetClassError("EBC015", "", "", "").ErrDescp)
                                End If
                                Item.Database.Tables(1).SetDataSource(objlang)
                            End If

                            _SetReportFont(Item)
                        Next
                    End If

                    ' With no main data source, nothing further is set or exported and the call
                    ' ends without an error.
                    If loDatasource IsNot Nothing Then
                        _ReportDoc.Database.Tables(0).SetDataSource(loDatasource)
                        If _ReportDoc.Database.Tables.Count > 1 Then
                            RaiseEvent R_SetLanguageData(loLanguageDatasource)
                            If loLanguageDatasource Is Nothing OrElse loLanguageDatasource.Count = 0 Then
                                Throw New Exception(R_ExternalException.R_GetClassError("EBC016", "", "", "").ErrDescp)
                            End If
                            _ReportDoc.Database.Tables(1).SetDataSource(loLanguageDatasource)
                        End If

                        ' Parameters are raised only after all data sources are set, and each
                        ' subreport triggers one R_SetSubReportParameter carrying its name.
                        RaiseEvent R_SetParameter(_ReportDoc)
                        For Each Item As CrystalDecisions.CrystalReports.Engine.ReportDocument In _ReportDoc.Subreports
                            RaiseEvent R_SetSubReportParameter(_ReportDoc, Item.Name)
                        Next

                        ' Fonts on the main report are replaced last, after those of the
                        ' subreports in the loop above.
                        _SetReportFont(_ReportDoc)
                        ' Any other output value falls through, so no file is written.
                        Select Case leCrystalType
                            Case R_eReportOutput.Pdf
                                _CrystalToPdf()
                            Case R_eReportOutput.Rpt
                                _CrystalToRpt()
                        End Select


                    End If
                Else
                    Throw New Exception(R_ExternalException.R_GetClassError("EBC014", "", "", "").ErrDescp)
                End If
            Catch ex As Exception
                ' Errors are collected rather than rethrown, so the Finally block closes and
                ' disposes the report before they are raised at the end.
                loException.Add(ex)
            Finally
                If _ReportDoc IsNot Nothing Then
                    _ReportDoc.Close()
                    _ReportDoc.Dispose()
                End If
            End Try

            loException.ThrowExceptionIfErrors()
        End Sub

#End Region

#End Region

#Region "Private Method"
        ''' <summary>
        ''' Returns False when a handler cancels. An error a handler adds to the container or throws is raised.
        ''' </summary>
        Private Function _Prepare() As Boolean
            Dim llRtn As Boolean = True
            Dim loEx As New R_Exception
            Dim llCancel As Boolean = False

            Try
                RaiseEvent R_Prepare(llCancel, loEx)
                ' Recorded messages count as a cancel too, and ThrowExceptionIfErrors below raises
                ' them instead of returning quietly.
                If llCancel OrElse loEx.ErrorList.Count > 0 Then
                    llRtn = False
                End If

            Catch ex As Exception
                llRtn = False
                loEx.Add(ex)
            End Try

            loEx.ThrowExceptionIfErrors()
            Return llRtn
        End Function

        Private Sub _CrystalToPdf()
            Dim loException As New R_Exception
            Dim lcTemplate As String = _ReportTemplateFilePath
            Dim lcFileName As String = _CrystalFileName

            Try
                ' The template folder doubles as the output folder and is created when missing.
                ' String.Join of "C:\Tpl" and "out.pdf" gives "C:\Tpl\out.pdf".
                If Not Directory.Exists(lcTemplate) Then Directory.CreateDirectory(lcTemplate)

                lcFileName = String.Join("\", lcTemplate, lcFileName)
                _ReportDoc.ExportToDisk(ExportFormatType.PortableDocFormat, lcFileName)
            Catch ex As Exception
                loException.Add(ex)
            End Try

            loException.ThrowExceptionIfErrors()
        End Sub

        ''' <summary>
        ''' Works the same way as _CrystalToPdf but exports in the Crystal Reports format.
        ''' </summary>
        Private Sub _CrystalToRpt()
            Dim loException As New R_Exception
            Dim lcTemplate As String = _ReportTemplateFilePath
            Dim lcFileName As String = _CrystalFileName

            Try
                If Not Directory.Exists(lcTemplate) Then Directory.CreateDirectory(lcTemplate)

                lcFileName = String.Join("\", lcTemplate, lcFileName)
                _ReportDoc.ExportToDisk(ExportFormatType.CrystalReport, lcFileName)
            Catch ex As Exception
                loException.Add(ex)
            End Try

            loException.ThrowExceptionIfErrors()
        End Sub

        ''' <summary>
        ''' Sets all three locale IDs of the underlying client document together. Any culture other
        ''' than Indonesian or Japan falls back to English.
        ''' </summary>
        Private Sub _SetCultureReport(ByVal peCulture As R_Common.eCulture)
            With _ReportDoc
                If peCulture = eCulture.Indonesian Then
                    .ReportClientDocument.PreferredViewingLocaleID = CeLocale.ceLocaleIndonesian
                    .ReportClientDocument.LocaleID = CeLocale.ceLocaleIndonesian
                    .ReportClientDocument.ProductLocaleID = CeLocale.ceLocaleIndonesian
                ElseIf peCulture = eCulture.Japan Then
                    .ReportClientDocument.PreferredViewingLocaleID = CeLocale.ceLocaleJapanese
                    .ReportClientDocument.LocaleID = CeLocale.ceLocaleJapanese
                    .ReportClientDocument.ProductLocaleID = CeLocale.ceLocaleJapanese
                Else
                    .ReportClientDocument.PreferredViewingLocaleID = CeLocale.ceLocaleEnglish
                    .ReportClientDocument.LocaleID = CeLocale.ceLocaleEnglish
                    .ReportClientDocument.ProductLocaleID = CeLocale.ceLocaleEnglish
                End If
            End With
        End Sub

        ''' <summary>
        ''' Walks every object in every section and changes text and field objects to Arial Unicode
        ''' MS, keeping each object's current font size. Objects of other kinds are left untouched.
        ''' </summary>
        Private Sub _SetReportFont(ByRef poReport As CrystalDecisions.CrystalReports.Engine.ReportDocument)
            Dim loObj As Object

            For liSection As Integer = 0 To poReport.ReportDefinition.Sections.Count - 1
                For liObj As Integer = 0 To poReport.ReportDefinition.Sections(liSection).ReportObjects.Count - 1
                    loObj = poReport.ReportDefinition.Sections(liSection).ReportObjects(liObj)
                    If loObj.Kind = ReportObjectKind.TextObject Or loObj.Kind = ReportObjectKind.FieldObject Then
                        Using loFont As New Font("Arial Unicode MS", loObj.Font.Size)
                            loObj.ApplyFont(loFont)
                        End Using
                    End If
                    loObj = Nothing
                Next
            Next
        End Sub
#End Region

    End Class

End Namespace
