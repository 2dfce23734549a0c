' Part of the BPT00100 form that handles the approve, reject, submit and redraft buttons, the
' detail grid's events and the unit lookup. Each action button asks a yes/no question. On Yes it
' stamps the user, company and language onto the header record in bsForm.Current, runs the
' matching do*Process call, then refreshes gvList. The detail grid loads its rows from the
' streaming service using the header's property and reference number. It keeps _ISEQ_NO numbered
' as rows are added or deleted. The unit lookup opens LookupForm and writes the chosen unit back
' into both the text boxes and the same header record.
Imports BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef
Imports System.ServiceModel
Imports R_FrontEnd
Imports BPT00100Common
Imports System.ServiceModel.Channels
Imports NorroFen
Imports BIMASAKTI_LookUp

Partial Public Class BPT00100
    Inherits R_FrontEnd.R_FormBase

    Private Sub btnApprove_Click(sender As Object, e As EventArgs) Handles btnApprove.Click
        Dim lcError As New R_Common.R_Exception
        ' The header is taken from the form's binding source, so the fields set below change the
        ' bound record itself, not a copy made for the call.
        Dim loEntity As BPT00100ServiceRef.BPT00100DTO = CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)
        Dim loResult As DialogResult

        Try
            ' The question text comes from the front-end resources under key _yesnoquestion; only
            ' a Yes answer leads to any change or service call.
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(BPT00100FrontResources.Resources_Dummy_Class), "_yesnoquestion"), "", MessageBoxButtons.YesNo)

            If loResult = Windows.Forms.DialogResult.Yes Then
                loEntity._CUSER_ID = gcUserId
                loEntity._CCOMPANY_ID = gcCompanyId
                loEntity._CLANG_ID = gcLanguageId

                doApproveProcess(loEntity)
            End If


        Catch ex As Exception
            lcError.Add(ex)
        End Try

        ' Errors win over success: if the dialog or the process call threw, only the exception is
        ' shown. If the user answered No, neither branch runs and nothing is shown.
        If lcError.Haserror Then
            R_DisplayException(lcError)
        ElseIf loResult = Windows.Forms.DialogResult.Yes Then
            MsgBox("Success")

            ' The list grid is reloaded so it reflects the status left by the approve process.
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as approve, but with the _yesnoquestion2 prompt and doRejectProcess.
    ''' </summary>
    Private Sub btnReject_Click(sender As Object, e As EventArgs) Handles btnReject.Click
        Dim lcError As New R_Common.R_Exception
        Dim loEntity As BPT00100ServiceRef.BPT00100DTO = CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)
        Dim loResult As DialogResult

        Try
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(BPT00100FrontResources.Resources_Dummy_Class), "_yesnoquestion2"), "", MessageBoxButtons.YesNo)

            If loResult = Windows.Forms.DialogResult.Yes Then
                loEntity._CUSER_ID = gcUserId
                loEntity._CCOMPANY_ID = gcCompanyId
                loEntity._CLANG_ID = gcLanguageId

                doRejectProcess(loEntity)
            End If


        Catch ex As Exception
            lcError.Add(ex)
        End Try

        ' As with approve, an error suppresses the success message, and a No answer shows nothing.
        If lcError.Haserror Then
            R_DisplayException(lcError)
        ElseIf loResult = Windows.Forms.DialogResult.Yes Then
            MsgBox("Success")

            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Seeds the sequence number of a newly added row from the detail row count plus one; for
    ''' example, with 3 rows counted the new row gets 4.
    ''' </summary>
    Private Sub gvDetail_R_AfterAdd(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvDetail.R_AfterAdd
        'set _ISEQ_NO
        poGridCellCollection("_ISEQ_NO").Value = bsGridDetail.Count + 1
    End Sub

    ''' <summary>
    ''' Rebuilds the detail list after a delete, numbering _ISEQ_NO from 1 in the current row order. It
    ''' stops at the first Nothing row and always replaces the binding source, even when no rows
    ''' remain.
    ''' </summary>
    Private Sub gvDetail_R_AfterDelete() Handles gvDetail.R_AfterDelete
        Dim lcError As New R_Common.R_Exception
        Dim loEnum As Generic.List(Of BPT00100ServiceRef.BPT00100CommonDTO)
        Dim loTempFilter As Generic.List(Of BPT00100ServiceRef.BPT00100CommonDTO)
        ' The cast is outside the Try, so a binding list of another type raises its exception
        ' straight to the caller instead of through lcError.
        loEnum = CType(bsGridDetail.List, Generic.List(Of BPT00100ServiceRef.BPT00100CommonDTO))
        loTempFilter = New Generic.List(Of BPT00100ServiceRef.BPT00100CommonDTO)
        Dim lnCount As Integer = 1 'biar looping dr 1 krn lebih enak :3

        Try
            If bsGridDetail.Count > 0 Then
                For Each lastestOrder In loEnum
                    If lastestOrder IsNot Nothing Then
                        ' Renumbering follows the current list order, so rows numbered 1, 3, 4
                        ' after deleting row 2 become 1, 2, 3.
                        lastestOrder._ISEQ_NO = lnCount : loTempFilter.Add(lastestOrder)
                        lnCount += 1
                    Else
                        Exit For
                    End If
                Next lastestOrder
            End If
            ' Rebinding to the new list drops any rows after a Nothing entry, since the loop
            ' stopped there.
            bsGridDetail.DataSource = loTempFilter
        Catch ex As Exception
            lcError.Add(ex)
        End Try

        ' Collected errors are rethrown so the grid framework sees that the delete follow-up
        ' failed.
        lcError.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvDetail_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvDetail.R_ServiceGetListRecord
        ' The client is created before the Try, so a failure here is not caught below. Once
        ' created, it is always closed in the Finally.
        Dim loClient As BPT00100StreamingServiceRef.BPT00100StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00100StreamingServiceRef.IBPT00100StreamingService, BPT00100StreamingServiceRef.BPT00100StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, cServiceStreaming)
        Dim lcError As New R_Common.R_Exception
        Dim loMsgReq As Message = Nothing
        Dim loReturn As New List(Of BPT00100Common.BPT00100CommonDTO)

        Dim loResultFinal As Generic.List(Of BPT00100ServiceRef.BPT00100CommonDTO)
        loResultFinal = New Generic.List(Of BPT00100ServiceRef.BPT00100CommonDTO)

        Dim loHeader As BPT00100ServiceRef.BPT00100DTO
        loHeader = CType(poEntity, BPT00100ServiceRef.BPT00100DTO)

        Try
            Dim loTempResult As IEnumerable(Of Byte())
            ' These keyed values are the parameters the streaming service reads: property and
            ' reference number from the header, user and language from the session globals.
            Dim lcParam As New Dictionary(Of String, Object)
            With lcParam
                .Item("CPROPERTY_ID") = loHeader._CPROPERTY_ID
                .Item("CREFERENCE_NO") = loHeader._CREFERENCE_NO
                .Item("CUSER_ID") = gcUserId
                .Item("CLANG_ID") = gcLanguageId
            End With

            ' The context must be set before getWorkingList so that these parameters go with that
            ' request.
            R_Common.R_Utility.R_SetStreamingContext(lcParam)
            loMsgReq = loClient.getWorkingList()
            ' The response message is read as a sequence of byte chunks, which R_CombineData then
            ' rebuilds into a list of the common DTO.
            loTempResult = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(loMsgReq)
            loReturn = R_Common.R_Utility.R_CombineData(Of BPT00100CommonDTO)(loTempResult)
            ' Each common DTO is copied into the service-reference DTO the grid binds to, whose
            ' fields carry a leading underscore. Copying stops at the first Nothing item.
            For Each lsItem As BPT00100CommonDTO In loReturn
                If lsItem IsNot Nothing Then
                    loResultFinal.Add(New BPT00100ServiceRef.BPT00100CommonDTO With {
                                      ._CPROPERTY_ID = lsItem.CPROPERTY_ID,
                                      ._CTRANSACTION_CODE = lsItem.CTRANSACTION_CODE,
                                      ._CREFERENCE_DATE = lsItem.CREFERENCE_DATE,
                                      ._CREFERENCE_DATE_DISPLAY = IIf(Not String.IsNullOrWhiteSpace(lsItem.CREFERENCE_DATE), BIMASAKTI_LookUp.Common.setDisplayDateTime(lsItem.CREFERENCE_DATE), ""),
                                      ._CREFERENCE_NO = lsItem.CREFERENCE_NO,
                                      ._ISEQ_NO = lsItem.ISEQ_NO,
                                      ._CWORK_ITEM_LIST = lsItem.CWORK_ITEM_LIST,
                                      ._IQTY = lsItem.IQTY,
                                      ._CDESCRIPTION = lsItem.CDESCRIPTION,
                                      ._CWORKING_STATUS_NAME = lsItem.CWORKING_STATUS_NAME})
                Else
                    Exit For
                End If
            Next
            ' The result is assigned only when the load succeeds; on an error the ByRef output is
            ' left untouched and the exception is thrown after the client is closed.
            poListEntityResult = loResultFinal
        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            ' Service faults carrying an R_ServiceExceptions detail contribute each of their inner
            ' exceptions. Other faults and exceptions are added as single entries.
            lcError.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            lcError.Add(ex)
        Catch ex As Exception
            lcError.Add(ex)
        Finally
            closeClient(loClient)
        End Try

        lcError.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' A single detail record is returned as-is, with no service round trip, because the row
    ''' already holds all its data.
    ''' </summary>
    Private Sub gvDetail_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvDetail.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

    ''' <summary>
    ''' Opens LookupForm for units with the sender flag BPL00100, the property chosen in the detail
    ''' combo and the current language.
    ''' </summary>
    Private Sub btnLookupUnit_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupUnit.R_Before_Open_Form
        Dim loLookup As LookupForm
        Dim loParam As New ParameterDTO

        loParam._CLOOKUPSENDERFLAG = "BPL00100"
        loParam._CPROPERTY_ID = CType(cmbPropertyDetail.SelectedValue, String)
        ' The tenant id is passed only when the tenant box shows text; otherwise the lookup gets
        ' an empty tenant filter.
        loParam._CTENANT_ID = IIf(Not String.IsNullOrWhiteSpace(txtTenant.Text), CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CTENANT_ID, "")
        loParam._CLANG_ID = gcLanguageId

        loLookup = New LookupForm
        poTargetForm = loLookup
        poParameter = loParam
    End Sub

    ''' <summary>
    ''' Writes the chosen unit back in pairs: the text box shows the name, while the header record
    ''' stores the matching id or type code.
    ''' </summary>
    Private Sub btnLookupUnit_R_Return_LookUp(poReturnObject As Object) Handles btnLookupUnit.R_Return_LookUp
        Dim loEx As New R_Common.R_Exception
        Dim loResult As NorroFen.LookUpUnitListDTO
        Try
            If poReturnObject IsNot Nothing Then
                loResult = DirectCast(poReturnObject, NorroFen.LookUpUnitListDTO)

                txtUnit.Text = loResult.CUNIT_TYPE_NAME
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CUNIT_TYPE = loResult.CUNIT_TYPE
                txtBuilding.Text = loResult.CBUILDING_NAME
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CBUILDING_ID = loResult.CBUILDING_ID
                txtFloor.Text = loResult.CFLOOR_NAME
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CFLOOR_ID = loResult.CFLOOR_ID
                txtTenant.Text = loResult.CTENANT_NAME
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CTENANT_ID = loResult.CTENANT_ID
                loResult = Nothing

                ' A successful pick clears any earlier error mark on the lookup button.
                ErrorProvider.SetError(btnLookupUnit, "")
            Else
                ' With no selection, every unit, building, floor and tenant value is blanked in
                ' both the boxes and the header. The button is then flagged with resource message
                ' PS017.
                loResult = DirectCast(poReturnObject, NorroFen.LookUpUnitListDTO)
                txtUnit.Text = ""
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CUNIT_TYPE = ""
                txtBuilding.Text = ""
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CBUILDING_ID = ""
                txtFloor.Text = ""
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CFLOOR_ID = ""
                txtTenant.Text = ""
                CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)._CTENANT_ID = ""
                loResult = Nothing
                ErrorProvider.SetError(btnLookupUnit, R_Common.R_Utility.R_GetMessage(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS017"))
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Any exception from filling the fields is rethrown after the Try, not shown here.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Same confirm-stamp-process-refresh flow, with the _yesnoquestion3 prompt and
    ''' doSubmitProcess.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Dim lcError As New R_Common.R_Exception
        Dim loEntity As BPT00100ServiceRef.BPT00100DTO = CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)
        Dim loResult As DialogResult

        Try
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(BPT00100FrontResources.Resources_Dummy_Class), "_yesnoquestion3"), "", MessageBoxButtons.YesNo)

            If loResult = Windows.Forms.DialogResult.Yes Then
                loEntity._CUSER_ID = gcUserId
                loEntity._CCOMPANY_ID = gcCompanyId
                loEntity._CLANG_ID = gcLanguageId

                doSubmitProcess(loEntity)
            End If


        Catch ex As Exception
            lcError.Add(ex)
        End Try

        ' An error shows only the exception; success shows the message and reloads gvList; a No
        ' answer does neither.
        If lcError.Haserror Then
            R_DisplayException(lcError)
        ElseIf loResult = Windows.Forms.DialogResult.Yes Then
            MsgBox("Success")

            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Same flow again, with the _yesnoquestion4 prompt and doRedraftProcess.
    ''' </summary>
    Private Sub btnRedraft_Click(sender As Object, e As EventArgs) Handles btnRedraft.Click
        Dim lcError As New R_Common.R_Exception
        Dim loEntity As BPT00100ServiceRef.BPT00100DTO = CType(bsForm.Current, BPT00100ServiceRef.BPT00100DTO)
        Dim loResult As DialogResult

        Try
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Common.R_Utility.R_GetMessage(GetType(BPT00100FrontResources.Resources_Dummy_Class), "_yesnoquestion4"), "", MessageBoxButtons.YesNo)

            If loResult = Windows.Forms.DialogResult.Yes Then
                loEntity._CUSER_ID = gcUserId
                loEntity._CCOMPANY_ID = gcCompanyId
                loEntity._CLANG_ID = gcLanguageId

                doRedraftProcess(loEntity)
            End If


        Catch ex As Exception
            lcError.Add(ex)
        End Try

        ' As in the other action buttons, the success message and the refresh of gvList appear
        ' only after a Yes answer with no error.
        If lcError.Haserror Then
            R_DisplayException(lcError)
        ElseIf loResult = Windows.Forms.DialogResult.Yes Then
            MsgBox("Success")

            gvList.R_RefreshGrid(New Object)
        End If
    End Sub


End Class
