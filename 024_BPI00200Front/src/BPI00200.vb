' Inquiry form with two tabs that list transactions from a WCF streaming service, one filtered by
' tenant and one by transaction type. On initialization it sets the tab and lookup captions, then
' fills the property combos and the transaction-type combo. Each service call passes its inputs
' through a dictionary placed in the streaming context just before the parameterless operation is
' invoked. The streamed chunks are combined into DTOs, and the client is closed or aborted in
' Finally. The Find buttons refresh the grids; the tenant lookup fills the tenant filter; changing
' the second property reloads the transaction types.
Imports Telerik.WinControls.UI
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports BIMASAKTI_LookUp


Public Class BPI00200
    Inherits R_FrontEnd.R_FormBase

#Region "Constanta"
    ''' <summary>
    ''' Relative endpoint paths; every service call in this form goes through the streaming path.
    ''' </summary>
    Private Const cService As String = "BPI00200Service/BPI00200Service.svc"
    Private Const cStreamingService As String = "BPI00200Service/BPI00200StreamingService.svc"
#End Region
#Region "Variable"
    ''' <summary>
    ''' Field initializers run when the form instance is created, so these hold the company, user
    ''' and UI language current at that moment, not values read at each call.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
#End Region

#Region "Private function"
    Private Sub GetCmbProperty()
        ' Each call creates its own streaming client and disposes of it in Finally, so no channel
        ' is shared between calls.
        Dim loClient As BPI00200StreamingServiceRef.BPI00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00200StreamingServiceRef.IBPI00200StreamingService, BPI00200StreamingServiceRef.BPI00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loEx As New R_Exception
        Dim loGetCmbProperty As System.ServiceModel.Channels.Message
        Dim lcResult = New List(Of BPI00200Common.BPI00200StreamDTO)
        Dim llcResult As List(Of BPI00200Common.BPI00200StreamDTO) = New List(Of BPI00200Common.BPI00200StreamDTO)

        Try

            Dim loParam As New Dictionary(Of String, Object)()
            loParam("CCOMPANY_ID") = VAR_CCOMP_ID
            loParam("CUSER_ID") = VAR_CUSER_ID
            ' Operation arguments are not passed as method parameters; the dictionary set here is
            ' what the following GetCmbProperty call carries, so it must be set before that call.
            R_Utility.R_SetStreamingContext(loParam)

            loGetCmbProperty = loClient.GetCmbProperty()
            Dim loStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loGetCmbProperty)
            lcResult = R_Utility.R_CombineData(Of BPI00200Common.BPI00200StreamDTO)(loStream)

            ' Copying stops at the first Nothing entry, so anything after it is dropped: combined
            ' data [A, B, Nothing, C] binds only [A, B].
            For Each loResult As BPI00200Common.BPI00200StreamDTO In lcResult
                If loResult IsNot Nothing Then
                    llcResult.Add(loResult)
                Else
                    Exit For
                End If
            Next
            ' Both property binding sources get the same list instance, so the tenant tab and the
            ' transaction-type tab offer identical property choices.
            bsCmbProperty.DataSource = llcResult
            bsCmbProperty2.DataSource = llcResult
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Close is skipped when the channel is already closed; a faulted channel is aborted.
            If loClient IsNot Nothing Then
                ' Close is skipped when the channel is already closed; a faulted channel is aborted.
                If loClient.State = ServiceModel.CommunicationState.Faulted Then
                    loClient.Abort()
                ElseIf loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        ' Errors are collected and rethrown only after the client is released, so cleanup happens
        ' even when the call fails.
        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' Loads the transaction types for the property selected in the second tab's combo; it is also
    ''' called from that combo's selection-change handler.
    ''' </summary>
    Private Sub GetCmbTransactionType()
        Dim loClient As BPI00200StreamingServiceRef.BPI00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00200StreamingServiceRef.IBPI00200StreamingService, BPI00200StreamingServiceRef.BPI00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loEx As New R_Exception
        Dim loGetCmbTransactionType As System.ServiceModel.Channels.Message
        Dim lcResult = New List(Of BPI00200Common.BPI00200StreamDTO)
        Dim llcResult As List(Of BPI00200Common.BPI00200StreamDTO) = New List(Of BPI00200Common.BPI00200StreamDTO)

        Try
            Dim loParam As New Dictionary(Of String, Object)()
            ' SelectedValue is read when the call starts, so the result always reflects the
            ' property chosen in cmbProperty2 at that moment.
            loParam("CPROPERTY_ID") = cmbProperty2.SelectedValue
            R_Utility.R_SetStreamingContext(loParam)

            loGetCmbTransactionType = loClient.GetCmbTransactionType()
            Dim loStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loGetCmbTransactionType)
            lcResult = R_Utility.R_CombineData(Of BPI00200Common.BPI00200StreamDTO)(loStream)

            For Each loResult As BPI00200Common.BPI00200StreamDTO In lcResult
                If loResult IsNot Nothing Then
                    llcResult.Add(loResult)
                Else
                    Exit For
                End If
            Next

            bsCmbTransType.DataSource = llcResult
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State = ServiceModel.CommunicationState.Faulted Then
                    loClient.Abort()
                ElseIf loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
#End Region

#Region "R_Init"
    ''' <summary>
    ''' Runs when the form is opened from its master; any error from caption loading or either combo
    ''' load is rethrown through one exception object.
    ''' </summary>
    Private Sub BPI00200_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim res As BPI00200FrontResources.Resources_Dummy_Class = New BPI00200FrontResources.Resources_Dummy_Class()
        Dim loEx As New R_Exception

        Try
            pvByTenant.Text = R_Utility.R_GetMessage(GetType(BPI00200FrontResources.Resources_Dummy_Class), "_ByTenant")
            pvByTransactionType.Text = R_Utility.R_GetMessage(GetType(BPI00200FrontResources.Resources_Dummy_Class), "_ByTransactionType")
            btnLookUpTenant.R_Title = R_Utility.R_GetMessage(GetType(BPI00200FrontResources.Resources_Dummy_Class), "_lookupTenant")
            GetCmbProperty()
            ' Called after GetCmbProperty so that cmbProperty2 already has its property list bound
            ' when its selected value is read.
            GetCmbTransactionType()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' Supplies rows for the tenant grid: it sends the property from cmbProperty, filter type
    ''' TENANT and the tenant id text box value, then maps each streamed record to a display DTO.
    ''' </summary>
    Private Sub gv_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim loClient As BPI00200StreamingServiceRef.BPI00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00200StreamingServiceRef.IBPI00200StreamingService, BPI00200StreamingServiceRef.BPI00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loEx As New R_Exception
        Dim loGenerateInquiry As System.ServiceModel.Channels.Message = Nothing
        Dim lcResult As New List(Of BPI00200Common.BPI00200StreamDTO)
        Dim llcResult As New List(Of BPI00200ServiceRef.BPI00200DTO)

        Try
            Dim loParam As New Dictionary(Of String, Object)
            With loParam
                .Item("CPROPERTY_ID") = cmbProperty.SelectedValue
                ' The fixed CFILTER_BY value is the only thing that separates this request from
                ' the transaction-type grid's request to the same GenerateInquiry operation.
                .Item("CFILTER_BY") = "TENANT"
                .Item("CFILTER_VALUE") = txtTenantId.Text
                .Item("CLANG_ID") = VAR_CLANG_ID
            End With

            R_Utility.R_SetStreamingContext(loParam)

            loGenerateInquiry = loClient.GenerateInquiry()
            Dim loStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loGenerateInquiry)
            lcResult = R_Utility.R_CombineData(Of BPI00200Common.BPI00200StreamDTO)(loStream)

            For Each loResult In lcResult
                If loResult IsNot Nothing Then
                    ' A blank or whitespace reference date becomes an empty string; any other
                    ' value is converted with setDisplayDateTime for display. This grid maps the
                    ' transaction name, while the second grid maps the tenant name in that
                    ' column's place.
                    llcResult.Add(New BPI00200ServiceRef.BPI00200DTO With {._CREFERENCE_DATE = IIf(String.IsNullOrWhiteSpace(loResult.CREFERENCE_DATE) = False, BIMASAKTI_LookUp.Common.setDisplayDateTime(loResult.CREFERENCE_DATE), ""),
                                                                      ._CREFERENCE_NO = loResult.CREFERENCE_NO,
                                                                      ._CTRANSACTION_NAME = loResult.CTRANSACTION_NAME,
                                                                      ._CTRANSACTION_STATUS = loResult.CTRANSACTION_STATUS,
                                                                      ._CCREATE_BY_NAME = loResult.CCREATE_BY_NAME,
                                                                      ._CAPPROVER_NAME = loResult.CAPPROVER_NAME})
                Else
                    Exit For
                End If
            Next
            poListEntityResult = llcResult
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' A typed service fault carries a list of server-side errors, and each one is added
            ' separately; other faults and general exceptions are added as single errors.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is aborted if faulted and closed otherwise.
            If loClient.State = ServiceModel.CommunicationState.Faulted Then loClient.Abort() Else loClient.Close()
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Dim lcer As New R_Exception

        Try
            ' Refresh failures are shown with R_DisplayException and are not thrown out of the
            ' click handler.
            gv.R_RefreshGrid(New Object)
        Catch ex As Exception
            lcer.Add(ex)
        End Try

        If lcer.Haserror Then
            R_DisplayException(lcer)
        End If
    End Sub

#End Region

#Region "LookUp"
    ''' <summary>
    ''' Before the lookup opens, the selected property id is packed into a DTO and passed as the
    ''' parameter to a new BPI00200LookUp form.
    ''' </summary>
    Private Sub btnLookUpTenant_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookUpTenant.R_Before_Open_Form
        Dim llcResult As New BPI00200ServiceRef.BPI00200DTO

        llcResult._CPROPERTY_ID = CType(cmbProperty.SelectedValue, String)
        poTargetForm = New BPI00200LookUp
        poParameter = llcResult
    End Sub
    Private Sub btnLookUpTenant_R_Return_LookUp(poReturnObject As Object) Handles btnLookUpTenant.R_Return_LookUp
        Dim lcERR As New R_Exception
        Try
            ' When a tenant is returned, its id and name fill the filter fields and the error mark
            ' on the lookup button is cleared. When nothing is returned, both fields are cleared
            ' and the PS001 resource message is shown on the button.
            If poReturnObject IsNot Nothing Then
                With CType(poReturnObject, BPI00200ServiceRef.BPI00200DTO)
                    txtTenantId.Text = ._CTENANT_ID
                    txtTenantName.Text = ._CTENANT_NAME
                End With
                ErrorProvider.SetError(btnLookUpTenant, "")
            Else
                With CType(poReturnObject, BPI00200ServiceRef.BPI00200DTO)
                    txtTenantId.Text = ""
                    txtTenantName.Text = ""
                End With
                ErrorProvider.SetError(btnLookUpTenant, R_Utility.R_GetMessage(GetType(BPI00200FrontResources.Resources_Dummy_Class), "PS001"))
            End If
        Catch ex As Exception
            lcERR.Add(ex)
        End Try
        lcERR.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Grid 2"
    ''' <summary>
    ''' Supplies rows for the transaction-type grid: it sends the property from cmbProperty2, filter
    ''' type TRANS and the selected transaction type, with the same streaming, mapping and cleanup
    ''' steps as the tenant grid.
    ''' </summary>
    Private Sub gv2_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gv2.R_ServiceGetListRecord
        Dim loClient As BPI00200StreamingServiceRef.BPI00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00200StreamingServiceRef.IBPI00200StreamingService, BPI00200StreamingServiceRef.BPI00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loEx As New R_Exception
        Dim loGenerateInquiry As System.ServiceModel.Channels.Message = Nothing
        Dim lcResult As New List(Of BPI00200Common.BPI00200StreamDTO)
        Dim llcResult As New List(Of BPI00200ServiceRef.BPI00200DTO)

        Try
            Dim loParam As New Dictionary(Of String, Object)
            With loParam
                .Item("CPROPERTY_ID") = cmbProperty2.SelectedValue
                .Item("CFILTER_BY") = "TRANS"
                ' The filter value is the combo's SelectedValue, not its text, so it carries
                ' whatever value member bsCmbTransType exposes.
                .Item("CFILTER_VALUE") = cmbTransType.SelectedValue
                .Item("CLANG_ID") = VAR_CLANG_ID
            End With

            R_Utility.R_SetStreamingContext(loParam)

            loGenerateInquiry = loClient.GenerateInquiry()
            Dim loStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loGenerateInquiry)
            lcResult = R_Utility.R_CombineData(Of BPI00200Common.BPI00200StreamDTO)(loStream)

            For Each loResult In lcResult
                If loResult IsNot Nothing Then
                    llcResult.Add(New BPI00200ServiceRef.BPI00200DTO With {._CREFERENCE_DATE = IIf(String.IsNullOrWhiteSpace(loResult.CREFERENCE_DATE) = False, BIMASAKTI_LookUp.Common.setDisplayDateTime(loResult.CREFERENCE_DATE), ""),
                                                                      ._CREFERENCE_NO = loResult.CREFERENCE_NO,
                                                                      ._CTENANT_NAME = loResult.CTENANT_NAME,
                                                                      ._CTRANSACTION_STATUS = loResult.CTRANSACTION_STATUS,
                                                                      ._CCREATE_BY_NAME = loResult.CCREATE_BY_NAME,
                                                                      ._CAPPROVER_NAME = loResult.CAPPROVER_NAME})
                Else
                    ' As in the other loaders, rows after the first Nothing record are not shown.
                    Exit For
                End If
            Next
            ' The result is assigned only when the loop finishes without an exception; on failure
            ' the collected errors are thrown after the client is released.
            poListEntityResult = llcResult
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State = ServiceModel.CommunicationState.Faulted Then loClient.Abort() Else loClient.Close()
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnFind2_Click(sender As Object, e As EventArgs) Handles btnFind2.Click
        Dim lcer As New R_Exception

        Try
            ' Refresh failures are shown with R_DisplayException and are not thrown out of the
            ' click handler.
            gv2.R_RefreshGrid(New Object)
        Catch ex As Exception
            lcer.Add(ex)
        End Try

        If lcer.Haserror Then
            R_DisplayException(lcer)
        End If
    End Sub
#End Region

#Region "Set Datasource"
    ''' <summary>
    ''' Keeps the transaction-type list in step with the second tab's property, so the TRANS filter
    ''' always comes from the chosen property's types.
    ''' </summary>
    Private Sub cmbProperty2_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty2.SelectedIndexChanged
        Dim poEx As New R_Exception
        Try
            ' An index of -1 means no property is selected, so the transaction-type source is
            ' emptied instead of querying the service with no property id.
            If cmbProperty2.SelectedIndex > -1 Then
                GetCmbTransactionType()
            Else
                bsCmbTransType.Clear()
            End If
        Catch ex As Exception
            poEx.Add(ex)
        End Try
        ' Errors from reloading are displayed here and are not rethrown out of the selection
        ' event.
        R_DisplayException(poEx)
    End Sub
#End Region


End Class
