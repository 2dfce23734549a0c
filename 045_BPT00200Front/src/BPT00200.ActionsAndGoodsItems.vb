' Handles the workflow buttons (approve, reject, submit, redraft), the detail work-item grid and
' the unit lookup for the record currently bound to bsForm. Each action handler asks for a Yes/No
' confirmation, writes the session user, company and language onto that record, and passes it to
' the matching do…Process routine; it then either shows the collected errors or refreshes gvList.
' The detail grid loads its rows from the streaming service, numbers new rows and renumbers the
' rest after a delete. The lookup sends the selected property and tenant to LookupForm and copies
' the chosen unit back into the text boxes and the record.
Imports System.ServiceModel
Imports BPT00200Front.BPT00200StreamingServiceRef
Imports BPT00200Front.BPT00200ServiceRef
Imports R_FrontEnd
Imports R_Common
Imports BPT00200FrontResources
Imports BIMASAKTI_LookUp
Imports NorroFen

Partial Public Class BPT00200
    Inherits R_FrontEnd.R_FormBase

    Private Sub btnApprove_Click(sender As Object, e As EventArgs) Handles btnApprove.Click

        Dim lcRtn As DialogResult
        Dim lcError As New R_Exception
        Dim loData As BPT00200DTO

        ' The record is read before the prompt, but it is changed only after the user answers Yes.
        loData = CType(bsForm.Current, BPT00200DTO)

        Try

            lcRtn = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion"), "", MessageBoxButtons.YesNo)

            If lcRtn = Windows.Forms.DialogResult.Yes Then
                ' The session values are written onto the bound record itself, not onto a copy, so
                ' the record in bsForm keeps them after the call.
                loData._CUSER_ID = gcUserId
                loData._CCOMPANY_ID = gcCompanyId
                loData._CLANG_ID = gcLanguageId
                doApproveProcess(loData)
            End If

        Catch ex As Exception
            ' Errors are collected here instead of being rethrown, so the check below picks
            ' between showing the error and refreshing.
            lcError.Add(ex)
        End Try

        If lcError.Haserror Then
            R_DisplayException(lcError)
        Else
            MsgBox("Success")
            ' An empty object is passed as the refresh parameter, and the whole list is reloaded
            ' so it shows the record's new state.
            gvList.R_RefreshGrid(New Object())
        End If
    End Sub

    Private Sub btnReject_Click(sender As Object, e As EventArgs) Handles btnReject.Click

        Dim lcRtn As DialogResult
        Dim lcError As New R_Exception
        Dim loData As BPT00200DTO

        loData = CType(bsForm.Current, BPT00200DTO)

        Try

            ' This works like approve but uses its own confirmation text and calls
            ' doRejectProcess.
            lcRtn = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion2"), "", MessageBoxButtons.YesNo)

            If lcRtn = Windows.Forms.DialogResult.Yes Then
                loData._CUSER_ID = gcUserId
                loData._CCOMPANY_ID = gcCompanyId
                loData._CLANG_ID = gcLanguageId
                doRejectProcess(loData)
            End If

        Catch ex As Exception
            lcError.Add(ex)
        End Try

        If lcError.Haserror Then
            R_DisplayException(lcError)
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object())
        End If

    End Sub

    Private Sub gvDetail_R_AfterAdd(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvDetail.R_AfterAdd
        ' The sequence is the binding source count plus one. For example, with three rows counted,
        ' the new row gets ISEQ_NO 4.
        poGridCellCollection("_ISEQ_NO").Value = bsGridDetail.Count + 1
    End Sub

    Private Sub gvDetail_R_AfterDelete() Handles gvDetail.R_AfterDelete

        Dim loEx As New R_Exception
        Dim loGridList As List(Of BPT00200CommonDTO)

        ' This cast runs outside the Try, so a List that is not a List(Of BPT00200CommonDTO)
        ' raises its exception straight to the caller.
        loGridList = CType(bsGridDetail.List, List(Of BPT00200CommonDTO))

        Dim loRtn = New List(Of BPT00200CommonDTO)
        Dim liCount As Integer = 1

        Try

            If bsGridDetail.Count > 0 Then

                ' The rows are renumbered 1..n in list order. For example, deleting sequence 2
                ' from 1, 2, 3 leaves the rows numbered 1, 2. The loop stops at the first Nothing
                ' entry, so any rows after it are left out of the new list.
                For Each loList In loGridList

                    If loList IsNot Nothing Then
                        loList._ISEQ_NO = liCount : loRtn.Add(loList)
                        liCount = liCount + 1
                    Else
                        Exit For
                    End If

                Next
            End If

            ' The data source is replaced even when the count is zero, and in that case the grid
            ' is bound to an empty list.
            bsGridDetail.DataSource = loRtn

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are thrown only after the rebind has been attempted.
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvDetail_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvDetail.R_ServiceGetListRecord

        Dim loProxy As BPT00200StreamingServiceClient
        Dim loRtnMessage As System.ServiceModel.Channels.Message = Nothing
        Dim loError As R_Exception
        Dim loParam As Dictionary(Of String, Object)
        Dim loEntity As BPT00200DTO
        Dim llTemp As IEnumerable(Of Byte())
        Dim loItem As BPT00200Common.BPT00200CommonDTO
        Dim loRtnTemp As List(Of BPT00200Common.BPT00200CommonDTO)
        Dim loRtn As List(Of BPT00200CommonDTO)

        ' The streaming proxy is created for each call and closed in the Finally block, whatever
        ' the outcome.
        loProxy = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200StreamingService, BPT00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
        loError = New R_Exception
        loRtnTemp = New List(Of BPT00200Common.BPT00200CommonDTO)
        loRtn = New List(Of BPT00200CommonDTO)

        loEntity = CType(poEntity, BPT00200DTO)

        Try
            ' getWorkingList takes no arguments and reads its filters from the streaming context,
            ' so these key names must match what the service expects.
            loParam = New Dictionary(Of String, Object)
            With loParam
                .Item("CPROPERTY_ID") = loEntity._CPROPERTY_ID
                .Item("CREFERENCE_NO") = loEntity._CREFERENCE_NO
                .Item("CUSER_ID") = gcUserId
                .Item("CLANG_ID") = gcLanguageId
            End With

            R_Utility.R_SetStreamingContext(loParam)
            loRtnMessage = loProxy.getWorkingList()
            ' The reply comes as byte chunks, and R_CombineData turns them into a list of service
            ' DTOs.
            llTemp = R_StreamUtility(Of Byte()).ReadFromMessage(loRtnMessage)
            loRtnTemp = R_Utility.R_CombineData(Of BPT00200Common.BPT00200CommonDTO)(llTemp)

            For Each loItem In loRtnTemp

                If loItem IsNot Nothing Then
                    ' Each service row is mapped to the grid DTO. The display date is formatted
                    ' only when CREFERENCE_DATE is not blank; otherwise it is an empty string.
                    loRtn.Add(New BPT00200CommonDTO With {
                    ._CPROPERTY_ID = loItem.CPROPERTY_ID,
                    ._CTRANSACTION_CODE = loItem.CTRANSACTION_CODE,
                    ._CREFERENCE_DATE = loItem.CREFERENCE_DATE,
                    ._CREFERENCE_DATE_DISPLAY = IIf(Not (String.IsNullOrWhiteSpace(loItem.CREFERENCE_DATE)), Common.setDisplayDateTime(loItem.CREFERENCE_DATE), ""),
                    ._CREFERENCE_NO = loItem.CREFERENCE_NO,
                    ._ISEQ_NO = loItem.ISEQ_NO,
                    ._CWORK_ITEM_LIST = loItem.CWORK_ITEM_LIST,
                    ._IQTY = loItem.IQTY,
                    ._CDESCRIPTION = loItem.CDESCRIPTION,
                    ._CWORKING_STATUS_NAME = loItem.CWORKING_STATUS_NAME
                    })
                Else
                    ' The copy stops at the first Nothing item, as in the renumbering after a
                    ' delete.
                    Exit For
                End If

            Next

            ' The result is set only on success, so when any exception occurs the grid's result is
            ' left untouched.
            poListEntityResult = loRtn

        Catch ex As FaultException(Of R_ServiceExceptions)
            ' Service-side faults carry a list of exceptions, and all of them are added so each
            ' one is reported.
            loError.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loError.Add(ex)
        Catch ex As Exception
            loError.Add(ex)
        Finally
            CloseServiceClient(loProxy)
        End Try

        ' Errors are thrown after the proxy has been closed in the Finally block.
        loError.ThrowExceptionIfErrors()

    End Sub

    Private Sub gvDetail_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvDetail.R_ServiceGetRecord
        ' The list rows already hold every field, so the requested record is returned as-is with
        ' no service call.
        poEntityResult = poEntity
    End Sub

    Private Sub btnLookupUnit_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupUnit.R_Before_Open_Form
        Dim loEx As New R_Common.R_Exception
        Dim loParam As BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO

        loParam = New BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO()

        loParam._CLOOKUPSENDERFLAG = "BPL00100"
        loParam._CPROPERTY_ID = cmbPropertyDetail.SelectedValue

        ' The current record's tenant ID is sent only when the tenant box shows text; otherwise an
        ' empty string is sent.
        loParam._CTENANT_ID = IIf(Not (String.IsNullOrWhiteSpace(txtTenant.Text)), CType(bsForm.Current, BPT00200DTO)._CTENANT_ID, "")

        loParam._CLANG_ID = gcLanguageId

        ' The framework opens this form and hands it loParam as its input.
        poTargetForm = New LookupForm()
        poParameter = loParam

    End Sub

    Private Sub btnLookupUnit_R_Return_LookUp(poReturnObject As Object) Handles btnLookupUnit.R_Return_LookUp

        Dim loEx As New R_Exception
        Dim loResult As LookUpUnitListDTO

        Try
            ' A returned unit fills four name/ID pairs: the names go to the text boxes and the IDs
            ' go to the current record.
            If poReturnObject IsNot Nothing Then
                loResult = CType(poReturnObject, LookUpUnitListDTO)

                txtUnit.Text = loResult.CUNIT_TYPE_NAME
                CType(bsForm.Current, BPT00200DTO)._CUNIT_TYPE = loResult.CUNIT_TYPE

                txtBuilding.Text = loResult.CBUILDING_NAME
                CType(bsForm.Current, BPT00200DTO)._CBUILDING_ID = loResult.CBUILDING_ID

                txtFloor.Text = loResult.CFLOOR_NAME
                CType(bsForm.Current, BPT00200DTO)._CFLOOR_ID = loResult.CFLOOR_ID

                txtTenant.Text = loResult.CTENANT_NAME
                CType(bsForm.Current, BPT00200DTO)._CTENANT_ID = loResult.CTENANT_ID

                loResult = Nothing
                ' An empty message clears any earlier lookup error on the button.
                ErrorProvider.SetError(btnLookupUnit, "")
            Else
                ' When no unit is returned, every pair is blanked and message PS017 is shown
                ' against the lookup button.
                loResult = CType(poReturnObject, LookUpUnitListDTO)

                txtUnit.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CUNIT_TYPE = ""

                txtBuilding.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CBUILDING_ID = ""

                txtFloor.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CFLOOR_ID = ""

                txtTenant.Text = ""
                CType(bsForm.Current, BPT00200DTO)._CTENANT_ID = ""

                loResult = Nothing
                ErrorProvider.SetError(btnLookupUnit, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS017"))

            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Any exception from the casts or assignments above is rethrown here.
        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click

        Dim lcRtn As DialogResult
        Dim lcError As New R_Exception
        Dim loData As BPT00200DTO

        loData = CType(bsForm.Current, BPT00200DTO)

        Try

            ' This follows the approve flow but uses its own confirmation text and calls
            ' doSubmitProcess.
            lcRtn = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion3"), "", MessageBoxButtons.YesNo)

            If lcRtn = Windows.Forms.DialogResult.Yes Then
                loData._CUSER_ID = gcUserId
                loData._CCOMPANY_ID = gcCompanyId
                loData._CLANG_ID = gcLanguageId
                doSubmitProcess(loData)
            End If

        Catch ex As Exception
            lcError.Add(ex)
        End Try

        If lcError.Haserror Then
            R_DisplayException(lcError)
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object())
        End If
    End Sub

    Private Sub btnRedraft_Click(sender As Object, e As EventArgs) Handles btnRedraft.Click

        Dim lcRtn As DialogResult
        Dim lcError As New R_Exception
        Dim loData As BPT00200DTO

        loData = CType(bsForm.Current, BPT00200DTO)

        Try

            ' This is the same pattern again, with the fourth confirmation text and
            ' doRedraftProcess.
            lcRtn = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion4"), "", MessageBoxButtons.YesNo)

            If lcRtn = Windows.Forms.DialogResult.Yes Then
                loData._CUSER_ID = gcUserId
                loData._CCOMPANY_ID = gcCompanyId
                loData._CLANG_ID = gcLanguageId
                doRedraftProcess(loData)
            End If

        Catch ex As Exception
            lcError.Add(ex)
        End Try

        If lcError.Haserror Then
            R_DisplayException(lcError)
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object())
        End If

    End Sub

End Class
