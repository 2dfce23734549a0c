' Prints either a product list or a product card report through the print button's Crystal Reports
' events. Lookup buttons fill code and description pairs for an optional journal group and a begin
' and end product range, and the LostFocus handlers check typed codes against the same lookup
' services, flagging unknown codes through errProvider. The btnPrint handlers split the work:
' R_InstantiateReport picks the .rpt file, R_GetData sends the filters through the streaming
' context and fetches the rows over a streaming service, R_SetParameter fills captions and option
' flags, and R_SetSubReportParameter fills the header subreport. The layout radio buttons decide
' both the file and the parameter set, so those two handlers must stay in step.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_FrontEnd
Imports RHAPSODY_LookUp
Imports GSM04300Common
Imports GSM04300Front.GSM04300StreamServiceRef
Imports GSM04300FrontResources
Imports ClientHelper
Imports CrystalDecisions.CrystalReports.Engine

Public Class GSM043004

    ''' <summary>
    ''' Relative address of the streaming service; btnPrint_R_GetData passes it to
    ''' R_GetServiceClient to build a fresh client on each print.
    ''' </summary>
    Private Const cStreamingService As String = "GSM04300Service/GSM04300StreamingService/GSM04300StreamingService.svc"
    ''' <summary>
    ''' Set in btnPrint_R_GetData to "True" or "False" from LIN_FLAG of each non-null row, so after
    ''' the loop it holds the flag of the last non-null row; if no row is non-null it keeps its
    ''' previous value.
    ''' </summary>
    Dim cInFlag As String

#Region "Control Event"
    ''' <summary>
    ''' Swaps in the generic LookUpForm and hands it a GENERAL_PUB_DTO with the current company,
    ''' journal group type and UI language; exceptions are collected and rethrown after the Try so
    ''' the framework receives them.
    ''' </summary>
    Private Sub btnLookupJrnGrp_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupJrnGrp.R_Before_Open_Form
        Dim loEx As New R_Exception
        Dim loLookUpParam As New RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm
            btnLookupJrnGrp.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_LookupJrnGrp")

            loLookUpParam._cLookUpSenderFlag = "GSL02000"
            loLookUpParam._cCompanyId = R_GlobalVar.CompId
            ' The same journal group type "3" is sent in txtJrnGrpCode_LostFocus, so a code picked
            ' here is checked against the same set when the box later loses focus.
            loLookUpParam._cJrngrpType = "3"
            loLookUpParam._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName

            poParameter = loLookUpParam
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' A Nothing return leaves both boxes as they were; a returned object of another type makes
    ''' DirectCast throw, and that exception is collected and rethrown.
    ''' </summary>
    Private Sub btnLookupJrnGrp_R_Return_LookUp(poReturnObject As Object) Handles btnLookupJrnGrp.R_Return_LookUp
        Dim loEx As New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                Dim loTmp As RHAPSODY_PUB_StreamingServiceRef.GSL02000DTO = DirectCast(poReturnObject, RHAPSODY_PUB_StreamingServiceRef.GSL02000DTO)
                ' Only the code is trimmed before it is shown; the name is copied as returned.
                txtJrnGrpCode.Text = loTmp.cJrngrpCode.Trim
                txtJrnGrpDesc.Text = loTmp.cJrngrpName

                loTmp = Nothing
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Opens the ICL00100 product lookup for the start of the range; it sends the same form and
    ''' parameters as the end-of-range lookup, and only the target boxes differ.
    ''' </summary>
    Private Sub btnLookupBegPrdct_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupBegPrdct.R_Before_Open_Form
        Dim loEx As New R_Exception
        Dim loLookUpParam As New RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpFormICL00100
            btnLookupBegPrdct.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_LookupPrdct")

            loLookUpParam._cLookUpSenderFlag = "ICL00100"
            loLookUpParam._cCompanyId = R_GlobalVar.CompId

            poParameter = loLookUpParam
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnLookupBegPrdct_R_Return_LookUp(poReturnObject As Object) Handles btnLookupBegPrdct.R_Return_LookUp
        Dim loEx As New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                Dim loTmp As RHAPSODY_PUB_StreamingServiceRef.ICL00100DTO = DirectCast(poReturnObject, RHAPSODY_PUB_StreamingServiceRef.ICL00100DTO)
                txtBegPrdctCode.Text = loTmp.cProductId.Trim
                txtBegPrdctDesc.Text = loTmp.cProductName

                loTmp = Nothing
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Mirror of the begin-range lookup, feeding the end of the range instead.
    ''' </summary>
    Private Sub btnLookupEndPrdct_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupEndPrdct.R_Before_Open_Form
        Dim loEx As New R_Exception
        Dim loLookUpParam As New RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpFormICL00100
            btnLookupEndPrdct.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_LookupPrdct")

            loLookUpParam._cLookUpSenderFlag = "ICL00100"
            loLookUpParam._cCompanyId = R_GlobalVar.CompId

            poParameter = loLookUpParam
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnLookupEndPrdct_R_Return_LookUp(poReturnObject As Object) Handles btnLookupEndPrdct.R_Return_LookUp
        Dim loEx As New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                Dim loTmp As RHAPSODY_PUB_StreamingServiceRef.ICL00100DTO = DirectCast(poReturnObject, RHAPSODY_PUB_StreamingServiceRef.ICL00100DTO)
                txtEndPrdctCode.Text = loTmp.cProductId.Trim
                txtEndPrdctDesc.Text = loTmp.cProductName

                loTmp = Nothing
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Checks a typed journal group code on focus loss by asking LookUpJournalGroupDesc for its
    ''' description; a blank or whitespace answer counts as not found, so the description is cleared
    ''' and the PS003 message is set on the description box. Errors are shown with
    ''' R_DisplayException instead of being rethrown.
    ''' </summary>
    Private Sub txtJrnGrpCode_LostFocus(sender As Object, e As EventArgs) Handles txtJrnGrpCode.LostFocus
        Dim lcJrnGrp As String = ""
        Dim Loin As New RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loEx As New R_Exception
        Try
            ' Only exactly empty text skips the lookup; a code made of spaces is still sent to the
            ' service.
            If txtJrnGrpCode.Text <> "" Then
                With Loin
                    ._cCompanyId = R_GlobalVar.CompId
                    ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
                    ._cJrngrpType = "3"
                    ._cJrngrpCode = txtJrnGrpCode.Text
                End With
                Dim proxy As New RHAPSODY_LookUp.GENERAL_PubServiceGateway
                lcJrnGrp = proxy.LookUpJournalGroupDesc(Loin)
                If String.IsNullOrWhiteSpace(lcJrnGrp) Then
                    txtJrnGrpDesc.Text = ""
                    errProvider.SetError(txtJrnGrpDesc, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS003"))
                Else
                    txtJrnGrpDesc.Text = lcJrnGrp
                    errProvider.SetError(txtJrnGrpDesc, "")
                End If
            Else
                txtJrnGrpDesc.Text = ""
                errProvider.SetError(txtJrnGrpDesc, "")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Same check as the journal group box but for the begin product, using LookUpProductDesc,
    ''' whose result carries the name in cProductName.
    ''' </summary>
    Private Sub txtBegPrdctCode_LostFocus(sender As Object, e As EventArgs) Handles txtBegPrdctCode.LostFocus
        Dim Loitem As New RHAPSODY_PUB_ServiceRef.ICL00100DescDTO
        Dim Loin As New RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Dim loEx As New R_Exception
        Try
            If txtBegPrdctCode.Text <> "" Then
                With Loin
                    ._cCompanyId = R_GlobalVar.CompId
                    ._cProductId = txtBegPrdctCode.Text
                End With
                Dim proxy As New RHAPSODY_LookUp.HOTEL_PubServiceGateway
                Loitem = proxy.LookUpProductDesc(Loin)
                ' A whitespace-only or empty name is treated as an unknown product code.
                If String.IsNullOrWhiteSpace(Loitem.cProductName) Then
                    txtBegPrdctDesc.Text = ""
                    errProvider.SetError(txtBegPrdctDesc, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS003"))
                Else
                    txtBegPrdctDesc.Text = Loitem.cProductName
                    errProvider.SetError(txtBegPrdctDesc, "")
                End If
            Else
                txtBegPrdctDesc.Text = ""
                errProvider.SetError(txtBegPrdctDesc, "")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the begin-product check for the end product box.
    ''' </summary>
    Private Sub txtEndPrdctCode_LostFocus(sender As Object, e As EventArgs) Handles txtEndPrdctCode.LostFocus
        Dim Loitem As New RHAPSODY_PUB_ServiceRef.ICL00100DescDTO
        Dim Loin As New RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO
        Dim loEx As New R_Exception
        Try
            If txtEndPrdctCode.Text <> "" Then
                With Loin
                    ._cCompanyId = R_GlobalVar.CompId
                    ._cProductId = txtEndPrdctCode.Text
                End With
                Dim proxy As New RHAPSODY_LookUp.HOTEL_PubServiceGateway
                Loitem = proxy.LookUpProductDesc(Loin)
                If String.IsNullOrWhiteSpace(Loitem.cProductName) Then
                    txtEndPrdctDesc.Text = ""
                    errProvider.SetError(txtEndPrdctDesc, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS003"))
                Else
                    txtEndPrdctDesc.Text = Loitem.cProductName
                    errProvider.SetError(txtEndPrdctDesc, "")
                End If
            Else
                txtEndPrdctDesc.Text = ""
                errProvider.SetError(txtEndPrdctDesc, "")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub
#End Region

#Region "Method"

    ''' <summary>
    ''' Sets the defaults when the form is opened from its master: sort by product code, product
    ''' list layout, grouping by category, and the journal group filter off.
    ''' </summary>
    Private Sub GSM043004_R_Init_From_Master(poParameter As Object) Handles MyBase.R_Init_From_Master
        Dim loEx As New R_Exception
        Try

            rbPrdctCode.IsChecked = True
            rbPrdctList.IsChecked = True
            cbGrpByCat.Checked = True

            ' Keeps the journal group filter off, with its boxes emptied and the lookup disabled,
            ' so R_GetData sends an empty cJrnGrpCode unless the user turns it on.
            cbJournalGroup.Checked = False
            txtJrnGrpCode.Enabled = False
            txtJrnGrpCode.Text = ""
            btnLookupJrnGrp.Enabled = False
            txtJrnGrpDesc.Text = ""

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Crystal Report - Event"

    ''' <summary>
    ''' Builds the report rows: the filters go into the streaming context, GetDataReport returns a
    ''' message, the message is read as byte chunks and combined into GSM04300ReportDTO rows, and
    ''' these are copied into loTmp, which becomes poData.
    ''' </summary>
    Private Sub btnPrint_R_GetData(ByRef poData As Object) Handles btnPrint.R_GetData

        ' Created before the Try so the Finally block can check its state and abort it whatever
        ' happens.
        Dim loStreamClient As GSM04300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300StreamingService, GSM04300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM04300ReportDTO)
        Dim loTmp As New List(Of GSM04300ReportDTO)

        Try
            ' These must be set before GetDataReport is called, since that call takes no arguments
            ' and the filters travel only through this context.
            R_Utility.R_SetStreamingContext("cCompanyId", R_FrontEnd.R_GlobalVar.CompId)
            ' Holds an empty string whenever the journal group filter is off, because toggling it
            ' off clears the box.
            R_Utility.R_SetStreamingContext("cJrnGrpCode", txtJrnGrpCode.Text)
            R_Utility.R_SetStreamingContext("cFrCode", txtBegPrdctCode.Text)
            R_Utility.R_SetStreamingContext("cToCode", txtEndPrdctCode.Text)
            ' Sent as an integer, 1 when inactive products are to be printed and 0 otherwise.
            R_Utility.R_SetStreamingContext("iwInactive", IIf(cbPrintInacPrdct.Checked, 1, 0))
            R_Utility.R_SetStreamingContext("cLanguageId", R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName)

            Dim loStream As IEnumerable(Of Byte())
            Dim loRtn As Message
            loRtn = loStreamClient.GetDataReport()

            ' ReadFromMessage yields the streamed byte arrays and R_CombineData rebuilds the typed
            ' rows from them.
            loStream = R_StreamUtility(Of Byte()).ReadFromMessage(loRtn)
            loResult = R_Utility.R_CombineData(Of GSM04300ReportDTO)(loStream)

            ' Closed as soon as the data is read; if an exception stops the code before this line,
            ' the Finally block aborts the client instead.
            loStreamClient.Close()

            ' Every row, Nothing included, is copied to loTmp; only non-null rows update cInFlag.
            For Each dto In loResult
                If dto IsNot Nothing Then
                    cInFlag = IIf(dto.LIN_FLAG, "True", "False")
                End If

                loTmp.Add(dto)
            Next

            ' An empty result is replaced by one placeholder row whose CPRODUCT_ID is a single
            ' space, so the report receives one row rather than none; for example, zero rows from
            ' the service give loTmp.Count = 1.
            If loTmp.Count = 0 Or loTmp Is Nothing Then
                loTmp.Add(New GSM04300ReportDTO With {.CPRODUCT_ID = " "})
            End If

            poData = loTmp

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Abort rather than Close here, because a client whose call failed may not be able to
            ' close cleanly.
            If loStreamClient.State <> CommunicationState.Closed Then
                loStreamClient.Abort()
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Picks the .rpt file under the configured report path by layout, for example "GSM04300r.rpt"
    ''' for the list, and sets the matching title. If neither layout radio button is checked,
    ''' poTargetReport is left untouched.
    ''' </summary>
    Private Sub btnPrint_R_InstantiateReport(ByRef poTargetReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles btnPrint.R_InstantiateReport
        Dim loReportDocument As New ReportDocument

        If rbPrdctList.IsChecked Then
            loReportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\" + "GSM04300r.rpt"
            poTargetReport = loReportDocument
            btnPrint.R_ReportTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "ReportProductList")
        ElseIf rbPrdctCard.IsChecked Then
            loReportDocument.FileName = U_GlobalVar.DTO.cReportFilePath & "\" + "GSM043001r.rpt"
            poTargetReport = loReportDocument
            btnPrint.R_ReportTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "ReportProductCard")
        End If

    End Sub

    ''' <summary>
    ''' Leaves plCancel and poErrorList unchanged, so no check here stops printing.
    ''' </summary>
    Private Sub btnPrint_R_Prepare(ByRef plCancel As Boolean, poErrorList As R_Exception) Handles btnPrint.R_Prepare

    End Sub

    ''' <summary>
    ''' Fills the parameters of the report chosen in R_InstantiateReport; the branch must follow the
    ''' same radio buttons, because each .rpt defines its own parameter names. Captions come from
    ''' resources so the report follows the UI language.
    ''' </summary>
    Private Sub btnPrint_R_SetParameter(ByRef poReport As CrystalDecisions.CrystalReports.Engine.ReportDocument) Handles btnPrint.R_SetParameter
        Dim loEx As New R_Exception
        Try
            If rbPrdctList.IsChecked Then


                poReport.SetParameterValue("@Code", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListCode"))
                poReport.SetParameterValue("@To", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListTo"))
                poReport.SetParameterValue("@ProductId", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListPrdctId"))
                poReport.SetParameterValue("@ProductName", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListPrdctName"))
                poReport.SetParameterValue("@ProductNameAlias", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListPrdctNmAlias"))
                poReport.SetParameterValue("@Unit3", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListUn3"))
                poReport.SetParameterValue("@Conv2", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListCon2"))
                poReport.SetParameterValue("@Unit2", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListUn2"))
                poReport.SetParameterValue("@Conv1", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListCon1"))
                poReport.SetParameterValue("@Unit1", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListUn1"))
                poReport.SetParameterValue("@ReplacementCost", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListRepCost"))
                poReport.SetParameterValue("@SortBy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListSortBy"))
                poReport.SetParameterValue("@Category", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rListCategory"))

                ' The range is shown as code and description joined by " - "; for example begin
                ' code "P001" with description "Rice" gives "P001 - Rice", and two empty boxes
                ' give " - ".
                poReport.SetParameterValue("@FrCodeDesc", txtBegPrdctCode.Text & " - " & txtBegPrdctDesc.Text)
                poReport.SetParameterValue("@ToCodeDesc", txtEndPrdctCode.Text & " - " & txtEndPrdctDesc.Text)

                ' The sort text is a literal English string, while the grouping and replacement
                ' cost options go as "1" or "0" strings; grouping checked and cost unchecked give
                ' "1" and "0".
                poReport.SetParameterValue("@cSortBy", IIf(rbPrdctCode.IsChecked, "Product Code", "Product Description"))
                poReport.SetParameterValue("@pCategory", IIf(cbGrpByCat.Checked, "1", "0"))
                poReport.SetParameterValue("@pReplCost", IIf(cbWithUnitRepCost.Checked, "1", "0"))


            ElseIf rbPrdctCard.IsChecked Then

                ' The card layout uses its own caption resources, separate from the list captions
                ' above.
                poReport.SetParameterValue("@Code", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rCode"))
                poReport.SetParameterValue("@To", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rTo"))
                poReport.SetParameterValue("@Product", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rPrdct"))
                poReport.SetParameterValue("@Category", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rCategory"))
                poReport.SetParameterValue("@SubCategory", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rSubCategory"))
                poReport.SetParameterValue("@Unit", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rUnit"))
                poReport.SetParameterValue("@PurchaseUnit", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rPrchseUnit"))
                poReport.SetParameterValue("@StockTakeUnit", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rStockTakeUnit"))
                poReport.SetParameterValue("@RecipeUnit", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rRecipeUnit"))
                poReport.SetParameterValue("@UPC", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rUpc"))
                poReport.SetParameterValue("@LeadTime", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rLeadTime"))
                poReport.SetParameterValue("@Tax1", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rTax1"))
                poReport.SetParameterValue("@Tax2", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rTax2"))
                poReport.SetParameterValue("@In", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rIn"))
                poReport.SetParameterValue("@Out", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rOut"))
                poReport.SetParameterValue("@Buy", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rBuy"))
                poReport.SetParameterValue("@MinQty", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rMinQty"))
                poReport.SetParameterValue("@MaxQty", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rMaxQty"))
                poReport.SetParameterValue("@OnHand", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rOnhand"))
                poReport.SetParameterValue("@Order", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rOrder"))
                poReport.SetParameterValue("@PreIn", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rPreIn"))
                poReport.SetParameterValue("@Incoming", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rIncoming"))
                poReport.SetParameterValue("@Reserve", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rReserve"))
                poReport.SetParameterValue("@PreOut", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rPreOut"))
                poReport.SetParameterValue("@Outgoing", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rOutgoing"))
                poReport.SetParameterValue("@AvailableInFuture", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_rAvailInFuture"))

                ' The card layout receives only the range text and no sort or option flags.
                poReport.SetParameterValue("@FrCodeDesc", txtBegPrdctCode.Text & " - " & txtBegPrdctDesc.Text)
                poReport.SetParameterValue("@ToCodeDesc", txtEndPrdctCode.Text & " - " & txtEndPrdctDesc.Text)
                poReport.SetParameterValue("@ToCodeDesc", txtEndPrdctCode.Text & " - " & txtEndPrdctDesc.Text)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fills the header subreport by name; the two page layouts get the same values except the
    ''' report name resource, "Print1" or "Print", and any other subreport name is left alone. The
    ''' "Pm-@" values are set on the main report, while the date and time values target the named
    ''' subreport directly.
    ''' </summary>
    Private Sub btnPrint_R_SetSubReportParameter(ByRef poMainReport As CrystalDecisions.CrystalReports.Engine.ReportDocument, pcSubReportName As String) Handles btnPrint.R_SetSubReportParameter

        Select Case pcSubReportName
            Case "HR_A4_P.rpt"
                poMainReport.SetParameterValue("Pm-@COMPANY", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_REmpName"))
                poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "Print1"))
                poMainReport.SetParameterValue("Pm-@PROGRAMID", R_GlobalVar.PrgId)
                poMainReport.SetParameterValue("Pm-@PRINTEDBY", R_GlobalVar.UserId)
                ' The logo path is the application folder, then "Image\", then the configured logo
                ' file path joined as given.
                poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath & "\" & "Image\" & ClientHelper.U_GlobalVar.DTO.cCompanyLogoFilePath)
                ' The date and time parameters both receive the same DateTime.Now value, with the
                ' current culture's short date and short time patterns passed alongside.
                poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@DATEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@TIMEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortTimePattern, pcSubReportName)
            ' Same values as the case above, differing only in the report name resource.
            Case "HR_A4_L.rpt"
                poMainReport.SetParameterValue("Pm-@COMPANY", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_REmpName"))
                poMainReport.SetParameterValue("Pm-@REPORTNAME", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "Print"))
                poMainReport.SetParameterValue("Pm-@PROGRAMID", R_GlobalVar.PrgId)
                poMainReport.SetParameterValue("Pm-@PRINTEDBY", R_GlobalVar.UserId)
                poMainReport.SetParameterValue("Pm-@LOGO", My.Application.Info.DirectoryPath & "\" & "Image\" & ClientHelper.U_GlobalVar.DTO.cCompanyLogoFilePath)
                poMainReport.SetParameterValue("@CURRENTDATE", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@DATEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern, pcSubReportName)
                poMainReport.SetParameterValue("@CURRENTTIME", DateTime.Now, pcSubReportName)
                poMainReport.SetParameterValue("@TIMEPARAM", System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortTimePattern, pcSubReportName)
        End Select
    End Sub

    ''' <summary>
    ''' Turning the filter on or off clears both boxes either way, so a code typed before toggling
    ''' is never carried into R_GetData.
    ''' </summary>
    Private Sub cbJournalGroup_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbJournalGroup.ToggleStateChanged
        If cbJournalGroup.Checked Then
            txtJrnGrpCode.Enabled = True
            txtJrnGrpCode.Text = ""
            btnLookupJrnGrp.Enabled = True
            txtJrnGrpDesc.Text = ""
        Else
            txtJrnGrpCode.Enabled = False
            txtJrnGrpCode.Text = ""
            btnLookupJrnGrp.Enabled = False
            txtJrnGrpDesc.Text = ""
        End If
    End Sub

#End Region

End Class
