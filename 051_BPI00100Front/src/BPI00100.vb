' An inquiry screen for filtering transactions by property, transaction type, reference period,
' transaction status and working status, and for opening a matching transaction form. When the
' form is opened from a master, it loads the property combobox. Each property change reloads the
' transaction-type combobox. Generate Inquiry validates the criteria and then refreshes the grid,
' whose list handler sends every filter value through the streaming context and maps the returned
' rows for display. The checkbox handlers keep the status options consistent, and Detail opens one
' of four transaction forms, chosen by the selected row's transaction code.
Imports R_Common
Imports R_FrontEnd
Imports BPI00100Front.BPI00100ServiceRef
Imports BPT00100Front.BPT00100ServiceRef
Imports BPT00200Front.BPT00200ServiceRef
Imports BPT00300Front.BPT00300ServiceRef
Imports BPT00400Front.BPT00400ServiceRef
Imports BIMASAKTI_LookUp

''' <summary>
''' Each streaming call builds its own proxy from cStreamingService, places its parameters in the
''' streaming context, and closes the proxy in a Finally block before rethrowing any collected
''' errors.
''' </summary>
Public Class BPI00100
    Const cService As String = "BPI00100Service/BPI00100Service.svc"
    ''' <summary>
    ''' Relative address given to R_GetServiceClient for each streaming proxy this form creates.
    ''' </summary>
    Const cStreamingService As String = "BPI00100Service/BPI00100StreamingService.svc"
    ''' <summary>
    ''' Company and user are sent with the property lookup, and the language is sent with the
    ''' inquiry.
    ''' </summary>
    Private VAR_CCOMP_ID As String
    Private VAR_CUSER_ID As String
    Private VAR_CLANG_ID As String
    ''' <summary>
    ''' The globals are read once, before InitializeComponent, so this form keeps these values for
    ''' its whole lifetime even if R_GlobalVar changes later.
    ''' </summary>
    Sub New()
        MyBase.New()

        'Set variable
        VAR_CCOMP_ID = R_FrontEnd.R_GlobalVar.CompId
        VAR_CUSER_ID = R_GlobalVar.UserId
        VAR_CLANG_ID = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fills bsCmbProperty from the streaming service for the current company and user, replacing
    ''' any earlier list.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim lcProxy As BPI00100StreamingServiceRef.BPI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00100StreamingServiceRef.IBPI00100StreamingService, BPI00100StreamingServiceRef.BPI00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim llb_ex As New R_Exception

        Dim loRtnStreams As IEnumerable(Of Byte())
        Dim lcStreamResult As New System.Collections.Generic.List(Of BPI00100Common.BPI00100StreamDTO)()
        Dim loList As New List(Of BPI00100Common.BPI00100StreamDTO)

        Try
            ''insert variable to dictionary
            Dim loStreamCtx As New System.Collections.Generic.Dictionary(Of String, Object)()

            loStreamCtx("CCOMPANY_ID") = VAR_CCOMP_ID
            loStreamCtx("CUSER_ID") = VAR_CUSER_ID

            ' The proxy method takes no arguments, so the context has to be set before the call
            ' for the company and user to reach the service.
            R_Utility.R_SetStreamingContext(loStreamCtx)
            Dim loMessage As System.ServiceModel.Channels.Message = lcProxy.GetCmbProperty()

            ' The message arrives as byte chunks, and R_CombineData rebuilds them into DTOs.
            loRtnStreams = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)
            lcStreamResult = R_Utility.R_CombineData(Of BPI00100Common.BPI00100StreamDTO)(loRtnStreams)

            ' Copying stops at the first Nothing entry, so any entries after it are dropped; for
            ' example, A, B, Nothing, C binds only A and B.
            For Each loDTO As BPI00100Common.BPI00100StreamDTO In lcStreamResult
                If loDTO IsNot Nothing Then
                    loList.Add(loDTO)
                Else
                    Exit For
                End If
            Next

            bsCmbProperty.DataSource = loList

        Catch ex As Exception
            llb_ex.Add(ex)
        Finally
            If lcProxy IsNot Nothing Then
                If lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If
        End Try

        If llb_ex.Haserror Then
            llb_ex.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' Loads the transaction types for the property currently selected in cmbProperty and binds
    ''' them to bsType.
    ''' </summary>
    Private Sub GetCmbEFormType()
        Dim lcProxy As BPI00100StreamingServiceRef.BPI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00100StreamingServiceRef.IBPI00100StreamingService, BPI00100StreamingServiceRef.BPI00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim llb_ex As New R_Exception

        Dim loRtnStreams As IEnumerable(Of Byte())
        Dim lcStreamResult As New System.Collections.Generic.List(Of BPI00100Common.BPI00100StreamDTO)()
        Dim loList As New List(Of BPI00100Common.BPI00100StreamDTO)

        Try
            ''insert variable to dictionary
            Dim loStreamCtx As New System.Collections.Generic.Dictionary(Of String, Object)()

            ' With no property selected, SelectedValue is Nothing and is sent as is.
            loStreamCtx("CPROPERTY_ID") = cmbProperty.SelectedValue


            R_Utility.R_SetStreamingContext(loStreamCtx)
            Dim loMessage As System.ServiceModel.Channels.Message = lcProxy.GetCmbEFormType()

            loRtnStreams = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)
            lcStreamResult = R_Utility.R_CombineData(Of BPI00100Common.BPI00100StreamDTO)(loRtnStreams)

            For Each loDTO As BPI00100Common.BPI00100StreamDTO In lcStreamResult
                If loDTO IsNot Nothing Then
                    loList.Add(loDTO)
                Else
                    Exit For
                End If
            Next

            bsType.DataSource = loList
        Catch ex As Exception
            llb_ex.Add(ex)
        Finally
            If lcProxy IsNot Nothing Then
                If lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If
        End Try

        If llb_ex.Haserror Then
            llb_ex.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' btnDetail stays disabled until an inquiry returns at least one row.
    ''' </summary>
    Private Sub BPI00100_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim llb_ex As New R_Exception
        Dim lcCls As New BPI00100FrontResources.Resources_Dummy_Class
        Try
            'call if from Master
            btnDetail.Enabled = False

            'Get and Bind combobox property

            Call GetCmbProperty()

            'search Criteria
            cbPeriod.Checked = True
            cbAllRealStatus.Checked = False
            cbOpenWS.Checked = False
            cbInprogressWS.Checked = False
            cbClosedWS.Checked = False
            ' The working-status boxes start cleared and locked; the transaction-status handlers
            ' unlock them later.
            cbAllRealStatus.Enabled = False
            cbOpenWS.Enabled = False
            cbInprogressWS.Enabled = False
            cbClosedWS.Enabled = False

        Catch ex As Exception
            llb_ex.Add(ex)
        End Try
        llb_ex.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Runs when gv.R_RefreshGrid is called. It ignores poEntity and reads every filter directly
    ''' from the controls, so the grid always reflects what is on screen when it refreshes.
    ''' </summary>
    Private Sub gv_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim loEx As New R_Exception
        Dim lcProxy As BPI00100StreamingServiceRef.BPI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPI00100StreamingServiceRef.IBPI00100StreamingService, BPI00100StreamingServiceRef.BPI00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)

        Dim loRtnStream As System.ServiceModel.Channels.Message = Nothing
        Dim loRtnStreams As IEnumerable(Of Byte())
        Dim lcStreamResult As New System.Collections.Generic.List(Of BPI00100Common.BPI00100StreamDTO)()
        Dim lcListResult As New List(Of BPI00100DTO)

        Try
            ''insert variable to dictionary
            Dim loStreamCtx As New System.Collections.Generic.Dictionary(Of String, Object)()

            With loStreamCtx
                .Item("CPROPERTY_ID") = cmbProperty.SelectedValue
                .Item("LALL_EFORM") = cbAll.Checked
                .Item("CTRANSACTION_CODE") = cmbType.SelectedValue
                ' Sends an empty string when the period is off or the picker holds the default
                ' Date (which is what comparing a Date to Nothing tests); otherwise it sends the
                ' date formatted as UTCDATE.
                .Item("CPERIOD_FROM") = IIf(cbPeriod.Checked = False, "", IIf(dtpFrom.Value = Nothing, "", BIMASAKTI_LookUp.Common.setStringFromDateTime(dtpFrom.Value, BIMASAKTI_LookUp.DateTimeFormat.UTCDATE)))
                .Item("CPERIOD_TO") = IIf(cbPeriod.Checked = False, "", IIf(dtpTo.Value = Nothing, "", BIMASAKTI_LookUp.Common.setStringFromDateTime(dtpTo.Value, BIMASAKTI_LookUp.DateTimeFormat.UTCDATE)))
                .Item("LDRAFT") = cbDraftTS.Checked
                .Item("LOPEN") = cbOpenTS.Checked
                .Item("LINPROGRESS") = cbInprogressTS.Checked
                .Item("LAPPROVED") = cbApprovedTS.Checked
                .Item("LCLOSED") = cbClosedTS.Checked
                .Item("LREJECTED") = cbRejectedTS.Checked
                .Item("LCANCELLED") = cbCanceledTS.Checked
                .Item("LWORK_OPEN") = cbOpenWS.Checked
                .Item("LWORK_INPROGRESS") = cbInprogressWS.Checked
                .Item("LWORK_CLOSED") = cbClosedWS.Checked
                .Item("CLANGUAGE_ID") = VAR_CLANG_ID
                ' The period flag is sent as well, so the server receives both the on/off state
                ' and the two date strings.
                .Item("LENABLE_EFORM_PERIOD") = cbPeriod.Checked
            End With

            R_Utility.R_SetStreamingContext(loStreamCtx)
            loRtnStream = lcProxy.GenerateInquiry

            loRtnStreams = R_StreamUtility(Of Byte()).ReadFromMessage(loRtnStream)
            lcStreamResult = R_Utility.R_CombineData(Of BPI00100Common.BPI00100StreamDTO)(loRtnStreams)

            For Each loDTO As BPI00100Common.BPI00100StreamDTO In lcStreamResult
                If loDTO IsNot Nothing Then
                    ' Each service DTO is copied into a grid DTO. A non-blank CREFERENCE_DATE is
                    ' converted with setDisplayDateTime, and a blank one becomes an empty string.
                    lcListResult.Add(New BPI00100DTO With {._CPROPERTY_ID = loDTO.CPROPERTY_ID,
                                                           ._CTRANSACTION_CODE = loDTO.CTRANSACTION_CODE,
                                                           ._CTRANSACTION_NAME = loDTO.CTRANSACTION_NAME,
                                                           ._CREFERENCE_DATE = IIf(Not String.IsNullOrWhiteSpace(loDTO.CREFERENCE_DATE), BIMASAKTI_LookUp.Common.setDisplayDateTime(loDTO.CREFERENCE_DATE), ""),
                                                           ._CREFERENCE_NO = loDTO.CREFERENCE_NO,
                                                           ._CUNIT_TYPE = loDTO.CUNIT_TYPE,
                                                           ._CTENANT_ID = loDTO.CTENANT_ID,
                                                           ._CTENANT_NAME = loDTO.CTENANT_NAME,
                                                           ._CTRANSACTION_STATUS = loDTO.CTRANSACTION_STATUS,
                                                           ._CTRANSACTION_STATUS_DESC = loDTO.CTRANSACTION_STATUS_DESC,
                                                           ._CWORKING_STATUS = loDTO.CWORKING_STATUS,
                                                           ._CWORKING_STATUS_DESC = loDTO.CWORKING_STATUS_DESC
                                                          })
                Else
                    ' As with the combobox loaders, rows after the first Nothing entry are not
                    ' shown.
                    Exit For
                End If
            Next
            ' The ByRef parameter is how the grid receives its rows.
            poListEntityResult = lcListResult

            'For the Detail Button
            If lcListResult.Count > 0 Then
                btnDetail.Enabled = True
            Else
                btnDetail.Enabled = False
            End If

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcProxy IsNot Nothing Then
                If lcProxy.State <> ServiceModel.CommunicationState.Closed Then
                    lcProxy.Close()
                End If
                lcProxy = Nothing
            End If
        End Try

        ' The error is thrown only after the proxy has been closed in Finally.
        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Transaction types depend on the property, so every selection change refetches them.
    ''' </summary>
    Private Sub cmbProperty_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProperty.SelectedValueChanged
        GetCmbEFormType()
    End Sub
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps To no earlier than From by moving To forward; for example, if From becomes day 10
        ' while To is day 5, To becomes day 10. Editing To alone is not corrected here, and the
        ' PS001 check in the button handlers catches it.
        If dtpTo.Value < dtpFrom.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub
    ''' <summary>
    ''' Only checks the date order, then shows PS001 and focuses dtpTo when To is before From.
    ''' </summary>
    Private Sub btnSmartFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmartFilter.Click
        Dim lcError As New R_Exception

        Try
            If dtpTo.Value < dtpFrom.Value Then
                lcError.Add(R_Utility.R_GetError(GetType(BPI00100FrontResources.Resources_Dummy_Class), "PS001", Nothing, ""))
                dtpTo.Focus()
            End If

            If lcError.Haserror Then
                Exit Try
            End If
        Catch ex As Exception
            lcError.Add(ex)
        End Try

        If lcError.Haserror Then
            Me.R_DisplayException(lcError)
        End If
    End Sub
    ''' <summary>
    ''' All checks run before anything is shown, so several errors appear together. Focus ends on
    ''' the last failing control that sets it; for example, a bad date range plus no property gives
    ''' PS001 and PS002, with focus on cmbProperty.
    ''' </summary>
    Private Sub btnGenerateInquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateInquiry.Click
        Dim lcError As New R_Exception
        Dim llbEx As Boolean
        Dim llbx As Boolean

        Dim lcDTO As New BPI00100DTO

        Try
            If dtpTo.Value < dtpFrom.Value Then
                lcError.Add(R_Utility.R_GetError(GetType(BPI00100FrontResources.Resources_Dummy_Class), "PS001", Nothing, ""))
                dtpTo.Focus()
            End If

            If cmbProperty.SelectedIndex < 0 Then
                lcError.Add(R_Utility.R_GetError(GetType(BPI00100FrontResources.Resources_Dummy_Class), "PS002", Nothing, ""))
                cmbProperty.Focus()
            End If

            If cbAllTrxStatus.Checked = False Then
                ' PS003 fires when All is unticked and none of the seven transaction-status boxes
                ' is checked.
                llbEx = cbDraftTS.Checked = False And cbOpenTS.Checked = False And cbInprogressTS.Checked = False And cbApprovedTS.Checked = False And cbClosedTS.Checked = False And cbRejectedTS.Checked = False And cbCanceledTS.Checked = False
                If llbEx = True Then
                    lcError.Add(R_Utility.R_GetError(GetType(BPI00100FrontResources.Resources_Dummy_Class), "PS003", Nothing, ""))
                End If

            End If

            If cbAllRealStatus.Checked = False Then
                ' The working-status boxes are cleared and locked unless Approved or Closed is
                ' checked, so this check (PS004) fails whenever neither of those two is checked,
                ' as well as when none of the three boxes is ticked.
                llbx = cbOpenWS.Checked = False And cbInprogressWS.Checked = False And cbClosedWS.Checked = False
                If llbx = True Then
                    lcError.Add(R_Utility.R_GetError(GetType(BPI00100FrontResources.Resources_Dummy_Class), "PS004", Nothing, ""))
                End If

            End If

            If lcError.Haserror Then
                Exit Try
            End If

            ' The entity passed here is ignored by gv_R_ServiceGetListRecord, which reads its
            ' filters from the form.
            gv.R_RefreshGrid(New Object)

        Catch ex As Exception
            lcError.Add(ex)
        End Try

        If lcError.Haserror Then
            Me.R_DisplayException(lcError)
        End If
    End Sub
    Private Sub btnDetail_R_Access_Detail_Form(ByRef pcAccessDetail As String) Handles btnDetail.R_Access_Detail_Form
        ' The same access string, "V", is returned for every row.
        pcAccessDetail = "V"
    End Sub
    ''' <summary>
    ''' Chooses the detail form from the current grid row's _CTRANSACTION_CODE. Any code other than
    ''' the four listed leaves poTargetForm and poParameter as they came in. It relies on
    ''' bsGrid.Current holding a row, which matches btnDetail being enabled only after a search
    ''' returned rows.
    ''' </summary>
    Private Sub btnDetail_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnDetail.R_Before_Open_Form
        Dim lcVariable As BPI00100DTO
        lcVariable = CType(bsGrid.Current, BPI00100DTO)

        If lcVariable._CTRANSACTION_CODE = "110010" Then
            Dim BPT00100GetData As New BPT00100DTO
            ' The property comes from the combobox rather than from the row's own _CPROPERTY_ID;
            ' both reflect the filter used for the last search only if the property has not been
            ' changed since then.
            BPT00100GetData._CPROPERTY_ID = cmbProperty.SelectedValue

            BPT00100GetData._CREFERENCE_NO = CType(bsGrid.Current, BPI00100ServiceRef.BPI00100DTO)._CREFERENCE_NO
            poParameter = BPT00100GetData
            poTargetForm = New BPT00100Front.BPT00100

            ' The detail window title is taken from the resources under the key that matches the
            ' chosen form.
            btnDetail.R_Title = R_Utility.R_GetMessage(GetType(BPI00100FrontResources.Resources_Dummy_Class), "_IjinKerjaFitOut", Nothing, "")
        Else
            If lcVariable._CTRANSACTION_CODE = "110020" Then
                Dim BPT00200getdata As New BPT00200DTO
                BPT00200getdata._CPROPERTY_ID = cmbProperty.SelectedValue
                BPT00200getdata._CREFERENCE_NO = CType(bsGrid.Current, BPI00100ServiceRef.BPI00100DTO)._CREFERENCE_NO
                poParameter = BPT00200getdata
                poTargetForm = New BPT00200Front.BPT00200

                btnDetail.R_Title = R_Utility.R_GetMessage(GetType(BPI00100FrontResources.Resources_Dummy_Class), "_IjinKeluarMasukBarangFit", Nothing, "")
            Else
                If lcVariable._CTRANSACTION_CODE = "110030" Then
                    Dim BPT00300getdata As New BPT00300DTO
                    BPT00300getdata._CPROPERTY_ID = cmbProperty.SelectedValue
                    BPT00300getdata._CREFERENCE_NO = CType(bsGrid.Current, BPI00100ServiceRef.BPI00100DTO)._CREFERENCE_NO
                    poParameter = BPT00300getdata
                    poTargetForm = New BPT00300Front.BPT00300

                    btnDetail.R_Title = R_Utility.R_GetMessage(GetType(BPI00100FrontResources.Resources_Dummy_Class), "_IjinKeluarMasukBarangReguler", Nothing, "")
                Else
                    If lcVariable._CTRANSACTION_CODE = "110040" Then
                        Dim BPT00400getData As New BPT00400DTO
                        BPT00400getData._CPROPERTY_ID = cmbProperty.SelectedValue
                        BPT00400getData._CREFERENCE_NO = CType(bsGrid.Current, BPI00100ServiceRef.BPI00100DTO)._CREFERENCE_NO
                        poParameter = BPT00400getData
                        poTargetForm = New BPT00400Front.BPT00400

                        btnDetail.R_Title = R_Utility.R_GetMessage(GetType(BPI00100FrontResources.Resources_Dummy_Class), "_OvertimeRequest", Nothing, "")
                    End If
                End If
            End If
        End If
        lcVariable = Nothing
    End Sub
    Private Sub cbAll_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbAll.ToggleStateChanged
        ' When all e-form types are selected the type combobox is locked, but its value is still
        ' sent alongside LALL_EFORM.
        If cbAll.Checked = True Then
            cmbType.Enabled = False
        Else
            cmbType.Enabled = True
        End If
    End Sub
    Private Sub cbAllTrxStatus_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbAllTrxStatus.ToggleStateChanged
        ' Checking All ticks and locks all seven status boxes. Ticking cbApprovedTS also runs its
        ' own handler, which already enables the working-status boxes; the explicit lines below
        ' repeat that.
        If cbAllTrxStatus.Checked = True Then
            cbDraftTS.Enabled = False
            cbOpenTS.Enabled = False
            cbInprogressTS.Enabled = False
            cbApprovedTS.Enabled = False
            cbClosedTS.Enabled = False
            cbRejectedTS.Enabled = False
            cbCanceledTS.Enabled = False

            cbDraftTS.Checked = True
            cbOpenTS.Checked = True
            cbInprogressTS.Checked = True
            cbApprovedTS.Checked = True
            cbClosedTS.Checked = True
            cbRejectedTS.Checked = True
            cbCanceledTS.Checked = True

            cbAllRealStatus.Enabled = True
            cbOpenWS.Enabled = True
            cbInprogressWS.Enabled = True
            cbClosedWS.Enabled = True

        Else
            cbDraftTS.Enabled = True
            cbOpenTS.Enabled = True
            cbInprogressTS.Enabled = True
            cbApprovedTS.Enabled = True
            cbClosedTS.Enabled = True
            cbRejectedTS.Enabled = True
            cbCanceledTS.Enabled = True

            cbDraftTS.Checked = False
            cbOpenTS.Checked = False
            cbInprogressTS.Checked = False
            cbApprovedTS.Checked = False
            cbClosedTS.Checked = False
            cbRejectedTS.Checked = False
            cbCanceledTS.Checked = False

            cbAllRealStatus.Enabled = False
            cbOpenWS.Enabled = False
            cbInprogressWS.Enabled = False
            cbClosedWS.Enabled = False

            cbAllRealStatus.Checked = False
            cbOpenWS.Checked = False
            cbInprogressWS.Checked = False
            cbClosedWS.Checked = False

        End If
    End Sub
    ''' <summary>
    ''' Approved and Closed share this rule: working status is available while either one is ticked,
    ''' and is cleared and locked once both are off.
    ''' </summary>
    Private Sub cbApprovedTS_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbApprovedTS.ToggleStateChanged
        If cbApprovedTS.Checked = True Or cbClosedTS.Checked = True Then
            cbAllRealStatus.Enabled = True
            cbOpenWS.Enabled = True
            cbInprogressWS.Enabled = True
            cbClosedWS.Enabled = True
        Else
            cbAllRealStatus.Enabled = False
            cbOpenWS.Enabled = False
            cbInprogressWS.Enabled = False
            cbClosedWS.Enabled = False

            cbAllRealStatus.Checked = False
            cbOpenWS.Checked = False
            cbInprogressWS.Checked = False
            cbClosedWS.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors cbApprovedTS_ToggleStateChanged so that unticking either box re-evaluates both.
    ''' </summary>
    Private Sub cbClosedTS_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbClosedTS.ToggleStateChanged
        If cbApprovedTS.Checked = True Or cbClosedTS.Checked = True Then
            cbAllRealStatus.Enabled = True
            cbOpenWS.Enabled = True
            cbInprogressWS.Enabled = True
            cbClosedWS.Enabled = True
        Else
            cbAllRealStatus.Enabled = False
            cbOpenWS.Enabled = False
            cbInprogressWS.Enabled = False
            cbClosedWS.Enabled = False

            cbAllRealStatus.Checked = False
            cbOpenWS.Checked = False
            cbInprogressWS.Checked = False
            cbClosedWS.Checked = False

        End If
    End Sub
    Private Sub cbAllRealStatus_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbAllRealStatus.ToggleStateChanged
        ' Acts only while working status is available. Ticking All Real ticks and locks the three
        ' boxes, and unticking clears and unlocks them.
        If cbApprovedTS.Checked = True Or cbClosedTS.Checked = True Then
            If cbAllRealStatus.Checked = True Then
                cbOpenWS.Enabled = False
                cbInprogressWS.Enabled = False
                cbClosedWS.Enabled = False

                cbOpenWS.Checked = True
                cbInprogressWS.Checked = True
                cbClosedWS.Checked = True
            Else
                cbOpenWS.Enabled = True
                cbInprogressWS.Enabled = True
                cbClosedWS.Enabled = True

                cbOpenWS.Checked = False
                cbInprogressWS.Checked = False
                cbClosedWS.Checked = False
            End If
        End If
    End Sub
    Private Sub cbPeriod_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbPeriod.ToggleStateChanged
        ' Setting dtpFrom first can pull dtpTo forward through dtpFrom_ValueChanged before dtpTo
        ' is set to the current time itself.
        If cbPeriod.Checked = True Then
            dtpFrom.Enabled = True
            dtpTo.Enabled = True

            dtpFrom.Value = Date.Now
            dtpTo.Value = Date.Now
        Else
            dtpFrom.Enabled = False
            dtpTo.Enabled = False
            ' Resets both pickers to the default Date. The inquiry sends empty period strings
            ' while cbPeriod is unchecked, whatever the pickers hold.
            dtpFrom.Value = Nothing
            dtpTo.Value = Nothing
        End If
    End Sub
End Class
