' Code behind a property maintenance form. A grid lists properties filtered by the New, Active and
' Inactive checkboxes. The conductor conBPM00100 shows, adds, edits, saves and deletes one record
' through the record service, and its events run in the order the framework sets: display,
' validation, saving, then the service save. The Active and Inactive buttons run a chain:
' RSP_ACTIVITY_VALIDITY, an optional reason popup and approval popup,
' RSP_CREATE_ACTIVITY_APPROVAL_LOG, a yes/no prompt and ActiveInactive. That chain passes its
' state through the fields _REASON_RETURN, _LAPPROVAL, _CUSER_APPROVAL and _loRtnSpValidity. A
' SOAP lookup of the internal id sets glCompanyInternalIdValid, which R_Validation reads before a
' save of a record linked to the core.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports BPM00100Common
Imports BPM00100Front.BPM00100ServiceRef
Imports BPM00100Front.BPM00100UAServiceRef

Imports BPM00100FrontResources

Public Class BPM00100
    ''' <summary>
    ''' Relative addresses passed to R_ServiceClientWrapper. cService handles record get, save,
    ''' delete and ActiveInactive, cService2 handles the approval log, and cStreamingService handles
    ''' the grid list, the language list and the validity check.
    ''' </summary>
    Const cService As String = "BPM00100Service/BPM00100Service.svc"
    Const cService2 As String = "BPM00100Service/BPM00100UAService.svc"
    Const cStreamingService As String = "BPM00100Service/BPM00100StreamingService.svc"

    ''' <summary>
    ''' These three values are read once, when the form instance is built, so later changes to the
    ''' global company, user or UI culture do not reach this form. VAR_CLANG_ID holds the two-letter
    ''' ISO code of the UI culture, for example "en" for an English culture.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    ''' <summary>
    ''' Set True only at the end of R_Init_From_Master. The three filter checkbox handlers test it,
    ''' so setting cbNew and cbActive during init does not start extra grid loads before the first
    ''' explicit refresh.
    ''' </summary>
    Dim glAfterInit As Boolean
    ''' <summary>
    ''' Reason text returned by the BPM00100Reason popup. RSP_ACTIVITY_VALIDITY resets it to "" at
    ''' the start of each Active or Inactive click, and the chain continues to the approval popup
    ''' only when it is non-blank.
    ''' </summary>
    Dim _REASON_RETURN As String
    ''' <summary>
    ''' Approval result taken from the approval popup. RSP_ACTIVITY_VALIDITY resets it to False, so
    ''' an approval from an earlier click cannot carry over to the next one.
    ''' </summary>
    Dim _LAPPROVAL As Boolean
    Dim glAPPROVAL As Boolean
    ''' <summary>
    ''' Approver returned by the approval popup. RSP_CREATE_ACTIVITY_APPROVAL_LOG uses it when the
    ''' first validity row is not "All", and clears it after the log call returns.
    ''' </summary>
    Dim _CUSER_APPROVAL As String
    ''' <summary>
    ''' Rows from the latest RSP_ACTIVITY_VALIDITY call. The button handlers read them to pick a
    ''' path, the log method reads them to pick the approving user, and btnApproval passes them to
    ''' the approval popup.
    ''' </summary>
    Dim _loRtnSpValidity As New List(Of BPM00100UAServiceRef.BPM00101DTO)

    Dim gcFlagTabApproval As String = ""
    ''' <summary>
    ''' Only writeProcess sets this flag. While it is False, R_Validation cancels every save of a
    ''' record linked to the core, so its internal id must be checked successfully before it is saved.
    ''' </summary>
    Dim glCompanyInternalIdValid As Boolean

#Region "ON FORM EVENTS"
    ''' <summary>
    ''' Initial setup of the form. The checkboxes are set before glAfterInit becomes True, so their
    ''' toggle handlers skip the refresh and the grid loads only once, at the explicit R_RefreshGrid
    ''' below. Any exception is collected and rethrown after the Try, so the framework shows it.
    ''' </summary>
    Private Sub BPM00100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcResources As New Resources_Dummy_Class
        Dim loEx As New R_Exception
        Dim loTempHeader As New BPM00100ServiceRef.BPM00100DTO

        Try
            pvPropertyProfile.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_PropertyProfile")
            pvPropertyURL.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_PropertyURL")

            cbNew.Checked = True
            cbActive.Checked = True

            ' Because _LWITH_CHILD is True, the lookup for code "ID" returns its child entries,
            ' and these fill the state combo.
            bsCmbState.DataSource = BIMASAKTI_LookUp.Common.RFT_GET_GSB_GEOGRAPHY_INFO(New BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO With {._CCODE = "ID", ._CLANG_ID = VAR_CLANG_ID, ._LWITH_CHILD = True})
            ' Leaves no state selected, so the user must pick one before
            ' cmbState_SelectedValueChanged loads any cities.
            cmbState.SelectedIndex = -1

            GetCmbLanguage()

            ' The empty DTO is only a trigger. gvBPM00100_R_ServiceGetListRecord ignores poEntity
            ' and builds its query from the checkboxes.
            gvBPM00100.R_RefreshGrid(loTempHeader)

            glAfterInit = True
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fills the language combo from a streaming call. The byte chunks read from the reply are
    ''' rebuilt into DTOs by R_CombineData, and the rows are copied up to the first Nothing. For
    ''' example, rows [A, B, Nothing, C] give [A, B]. The Finally block closes the client whether or
    ''' not the call failed.
    ''' </summary>
    Private Sub GetCmbLanguage()
        Dim loEx As R_Exception
        Dim loRtnStream As List(Of BPM00100StreamDTO)
        Dim loResultTemp As List(Of BPM00100StreamDTO)
        Dim loParam As IEnumerable(Of Byte())
        Dim loResultMsg As Message
        Dim loStreamingClient As BPM00100StreamingServiceRef.BPM00100StreamingServiceClient
        loStreamingClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100StreamingServiceRef.IBPM00100StreamingService,
                                                                      BPM00100StreamingServiceRef.BPM00100StreamingServiceClient)(e_ServiceClientType.R_StreamingService, cStreamingService)

        loEx = New R_Exception
        loRtnStream = New List(Of BPM00100StreamDTO)
        loResultTemp = New List(Of BPM00100StreamDTO)
        Try

            Dim loPar As New Dictionary(Of String, Object)
            loPar.Add("CLANG_ID", VAR_CLANG_ID)
            ' The streaming operation takes no arguments, so its parameters travel in the
            ' streaming context, and the context must be set before the call.
            R_Utility.R_SetStreamingContext(loPar)

            loResultMsg = loStreamingClient.GetCmbLanguage()

            loParam = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMsg)
            loRtnStream = R_Utility.R_CombineData(Of BPM00100StreamDTO)(loParam)

            ' The copy stops at the first Nothing entry, so no rows after it reach the combo.
            For Each lLoStream In loRtnStream
                If lLoStream IsNot Nothing Then
                    loResultTemp.Add(lLoStream)
                Else
                    Exit For
                End If
            Next

            bsCmbLanguage.DataSource = loResultTemp

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed only when it is not already closed, and the reference is then
            ' dropped.
            If loStreamingClient IsNot Nothing Then
                If loStreamingClient.State <> ServiceModel.CommunicationState.Closed Then
                    loStreamingClient.Close()
                End If
                loStreamingClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Asks the streaming service which approval rule applies to the action code for the current
    ''' company. Each returned row keeps only its approval mode and approval user, and the copy
    ''' stops at the first Nothing row. The result can be an empty list. On error the collected
    ''' exception is thrown, and the calling button handler catches and shows it.
    ''' </summary>
    Private Function RSP_ACTIVITY_VALIDITY(cAction As String) As List(Of BPM00100UAServiceRef.BPM00101DTO)
        Dim loEx As R_Exception
        Dim loRtnStream As List(Of BPM00100StreamDTO)
        Dim loResult As New List(Of BPM00100UAServiceRef.BPM00101DTO)
        Dim loParam As IEnumerable(Of Byte())
        Dim loResultMsg As Message
        Dim loStreamingClient As BPM00100StreamingServiceRef.BPM00100StreamingServiceClient
        loStreamingClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100StreamingServiceRef.IBPM00100StreamingService,
                                                                      BPM00100StreamingServiceRef.BPM00100StreamingServiceClient)(e_ServiceClientType.R_StreamingService, cStreamingService)
        loEx = New R_Exception
        loRtnStream = New List(Of BPM00100StreamDTO)
        Try
            ' The reset happens before the service call, so a failed check also leaves no reason
            ' or approval from an earlier click.
            _REASON_RETURN = ""
            _LAPPROVAL = False

            Dim loPar As New Dictionary(Of String, Object)
            loPar.Add("CCOMPANY_ID", VAR_CCOMP_ID)
            loPar.Add("CACTION", cAction)
            R_Utility.R_SetStreamingContext(loPar)

            loResultMsg = loStreamingClient.Check_RSP_ACTIVITY_VALIDITY()

            loParam = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMsg)
            loRtnStream = R_Utility.R_CombineData(Of BPM00100StreamDTO)(loParam)

            For Each lLoStream In loRtnStream
                If lLoStream IsNot Nothing Then
                    loResult.Add(New BPM00100UAServiceRef.BPM00101DTO With {._IAPPROVAL_MODE = lLoStream.IAPPROVAL_MODE, ._CAPPROVAL_USER = lLoStream.CAPPROVAL_USER})
                Else
                    Exit For
                End If
            Next
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return loResult
    End Function

    ''' <summary>
    ''' Writes one approval log entry through cService2 for the current grid row. The approval code
    ''' is "BP00300", the reference number is the property id, and the reference info joins the
    ''' property id and the reason with "|". For example, property "P01" with reason "Sold" gives
    ''' "P01|Sold". The approval user is set only when _loRtnSpValidity has rows.
    ''' </summary>
    Private Sub RSP_CREATE_ACTIVITY_APPROVAL_LOG(pcCode As String)
        Dim loTempHeader As BPM00100ServiceRef.BPM00100DTO
        Dim loResult As New List(Of BPM00100UAServiceRef.BPM00101DTO)
        Dim loTmp As New BPM00100UAServiceRef.BPM00101DTO
        Dim loClient As BPM00100UAServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100UAServiceRef.IBPM00100UAService,
                                                                                               BPM00100UAServiceRef.BPM00100UAServiceClient)(e_ServiceClientType.R_ServiceDefault, cService2)
        Dim loEx As New R_Exception

        loTempHeader = bsBPM00100.Current

        Try
            loTmp._CCOMPANY_ID = VAR_CCOMP_ID                                     'com
            loTmp._CAPPROVAL_CODE = "BP00300"                                     'Master Code
            loTmp._CREFERENCE_NO = CType(bsGvBPM00100.Current, BPM00100ServiceRef.BPM00100DTO)._CPROPERTY_ID          'com
            loTmp._CREFERENCE_INFO = CType(bsGvBPM00100.Current, BPM00100ServiceRef.BPM00100DTO)._CPROPERTY_ID & "|" & _REASON_RETURN
            loTmp._CAPPROVAL_DATE = DateTime.Now
            If _loRtnSpValidity.Count <> 0 Then
                ' When the first rule row names "All", the logged approver is the signed-in user.
                ' Otherwise it is the approver picked in the approval popup.
                If _loRtnSpValidity.FirstOrDefault._CAPPROVAL_USER = "All" Then
                    loTmp._CAPPROVAL_USER_ID = R_GlobalVar.UserId
                Else
                    loTmp._CAPPROVAL_USER_ID = _CUSER_APPROVAL
                End If
            End If
            loTmp._CACTIVITY_USER_ID = VAR_CUSER_ID
            loTmp._CREASON_CODE = ""
            loTmp._CAPPROVAL_NOTE = _REASON_RETURN
            loClient.activityApprovalLog(loTmp)

            ' The approver is cleared only after the log call returns, so the next Active or
            ' Inactive chain takes it from a new approval popup.
            _CUSER_APPROVAL = ""
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Sends the record with the action text ("ACTIVE" or "INACTIVE") to the record service. On
    ''' success it shows "Success" and reloads the grid. On failure it throws before either step, so
    ''' the grid keeps its old rows.
    ''' </summary>
    Private Sub ActiveInactive(poParam As BPM00100ServiceRef.BPM00100DTO, cAction As String)
        Dim loEx As R_Exception
        Dim loData As BPM00100ServiceRef.BPM00100DTO = poParam
        Dim loClient As BPM00100ServiceRef.BPM00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100ServiceRef.IBPM00100Service,
                                                                                                                   BPM00100ServiceRef.BPM00100ServiceClient)(e_ServiceClientType.R_ServiceDefault, cService)
        loEx = New R_Exception
        Try
            loClient.ActiveInactive(loData, cAction)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success",, Nothing)
            gvBPM00100.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the city combo with the child entries of the selected state and leaves no city
    ''' selected. When no state value is selected, the city list is emptied so that no city from an
    ''' earlier state can stay selected.
    ''' </summary>
    Private Sub cmbState_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedValueChanged
        If cmbState.SelectedValue <> Nothing Then
            bsCmbCity.DataSource = BIMASAKTI_LookUp.Common.RFT_GET_GSB_GEOGRAPHY_INFO(New BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO With {._CCODE = cmbState.SelectedValue, ._CLANG_ID = VAR_CLANG_ID, ._LWITH_CHILD = True})
            cmbCity.SelectedIndex = -1
        Else
            cmbCity.SelectedIndex = -1
            bsCmbCity.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Grid loader. It passes the three filter checkbox states in the streaming context and maps
    ''' each row to a DTO that holds only the id, the name and the current language. The full record
    ''' is fetched later through Svc_R_GetRecord. The typed FaultException catch must stay before
    ''' the general one, because the first matching Catch wins and the typed one unpacks the
    ''' server's error list into loEx.
    ''' </summary>
    Private Sub gvBPM00100_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvBPM00100.R_ServiceGetListRecord
        Dim loEx As R_Exception
        Dim loRtnStream As List(Of BPM00100StreamDTO)
        Dim loParam As IEnumerable(Of Byte())
        Dim loResultMsg As Message
        Dim loStreamingClient As BPM00100StreamingServiceRef.BPM00100StreamingServiceClient
        loStreamingClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100StreamingServiceRef.IBPM00100StreamingService,
                                                                      BPM00100StreamingServiceRef.BPM00100StreamingServiceClient)(e_ServiceClientType.R_StreamingService, cStreamingService)
        loEx = New R_Exception
        loResultMsg = Nothing
        loRtnStream = New List(Of BPM00100StreamDTO)
        Dim loResult As New List(Of BPM00100DTO)
        Try

            Dim loPar As New Dictionary(Of String, Object)
            With loPar
                .Add("CPROPERTY_ID", VAR_CCOMP_ID)
                .Add("CUSER_ID", VAR_CUSER_ID)
                .Add("LNEW", cbNew.Checked)
                .Add("LACTIVE", cbActive.Checked)
                .Add("LINACTIVE", cbInactive.Checked)
            End With
            R_Utility.R_SetStreamingContext(loPar)

            loResultMsg = loStreamingClient.GET_PROPERTY_LIST()

            loParam = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMsg)
            loRtnStream = R_Utility.R_CombineData(Of BPM00100StreamDTO)(loParam)

            For Each lLoStream In loRtnStream
                If lLoStream IsNot Nothing Then
                    loResult.Add(New BPM00100DTO With {._CPROPERTY_ID = lLoStream.CPROPERTY_ID, ._CPROPERTY_NAME = lLoStream.CPROPERTY_NAME, ._CLANG_ID = VAR_CLANG_ID})
                Else
                    Exit For
                End If
            Next

            ' The result is assigned only after every row is mapped. On error poListEntityResult
            ' is left as it was, and the exception is thrown after the Finally.
            poListEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStreamingClient IsNot Nothing Then
                If loStreamingClient.State <> CommunicationState.Closed Then
                    loStreamingClient.Close()
                End If
                loStreamingClient = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sets defaults for a new record: country "ID" with its description from a lookup without
    ''' children, and create and update stamps set to the current user and time. If that lookup
    ''' returns no rows, FirstOrDefault gives Nothing, reading _CDESC throws, and the error is
    ''' rethrown. The link checkbox starts unchecked, so the URL tab fields start in their unlinked
    ''' state.
    ''' </summary>
    Private Sub conBPM00100_R_AfterAdd(ByRef poEntity As Object) Handles conBPM00100.R_AfterAdd
        Dim loEx As New R_Exception
        Try
            With CType(poEntity, BPM00100ServiceRef.BPM00100DTO)
                ._CCOUNTRY_ID = "ID"
                ._CCOUNTRY_NAME = BIMASAKTI_LookUp.Common.RFT_GET_GSB_GEOGRAPHY_INFO(New BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.ParameterDTO With {._CCODE = "ID", ._CLANG_ID = VAR_CLANG_ID, ._LWITH_CHILD = False}).FirstOrDefault._CDESC
                ._CUPDATE_BY = VAR_CUSER_ID
                ._DUPDATE_DATE = DateTime.Now
                ._CCREATE_BY = VAR_CUSER_ID
                ._DCREATE_DATE = DateTime.Now
                cbLinkToBimasaktiCore.Checked = False
            End With
            tbPropertyId.Focus()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fetches the full record for the entity the conductor passes in. That entity is usually the
    ''' partial DTO built in pvProperty_SelectedPageChanged, which holds the id and language. The
    ''' result becomes the displayed entity, and faults are unpacked as in the grid loader.
    ''' </summary>
    Private Sub conBPM00100_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conBPM00100.R_ServiceGetRecord
        Dim loEx As R_Exception
        Dim loResult As New BPM00100ServiceRef.BPM00100DTO
        Dim loParam As BPM00100ServiceRef.BPM00100DTO
        Dim loClient As BPM00100ServiceRef.BPM00100ServiceClient
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100ServiceRef.IBPM00100Service,
                                                             BPM00100ServiceRef.BPM00100ServiceClient)(e_ServiceClientType.R_ServiceDefault, cService)
        loEx = New R_Exception
        loParam = New BPM00100ServiceRef.BPM00100DTO
        Try
            loResult = loClient.Svc_R_GetRecord(CType(poEntity, BPM00100ServiceRef.BPM00100DTO))

            poEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sets which buttons are enabled for the shown record, based on the selected tab and the
    ''' conductor mode. On the profile tab in normal mode, status "08" enables Inactive and User
    ''' Assignment, "09" enables only Active, and any other status, for example "01", disables all
    ''' three. In any other mode, or when the grid is empty or the entity is Nothing, the three
    ''' buttons are disabled.
    ''' </summary>
    Private Sub conBPM00100_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conBPM00100.R_Display
        Dim loEx As New R_Exception
        Dim loDetail As BPM00100DTO = CType(poEntity, BPM00100DTO)
        Try
            If loDetail IsNot Nothing Then
                If peMode = R_Conductor.e_Mode.EditMode Then
                    tbPropertyName.Focus()
                End If
                If bsGvBPM00100.Count > 0 Then
                    Select Case CType(pvProperty.SelectedPage, Telerik.WinControls.UI.RadPageViewPage).Name
                        Case "pvPropertyProfile"
                            If peMode = R_Conductor.e_Mode.NormalMode Then
                                Select Case loDetail._CPROPERTY_STATUS
                                    Case "08"
                                        btnInactive.Enabled = True
                                        btnUserAssignment.Enabled = True
                                        btnActive.Enabled = False
                                    Case "09"
                                        btnInactive.Enabled = False
                                        btnUserAssignment.Enabled = False
                                        btnActive.Enabled = True
                                    Case Else
                                        btnInactive.Enabled = False
                                        btnUserAssignment.Enabled = False
                                        btnActive.Enabled = False
                                End Select
                                pvPropertyURL.Enabled = True
                            Else
                                btnInactive.Enabled = False
                                btnUserAssignment.Enabled = False
                                btnActive.Enabled = False
                                pvPropertyURL.Enabled = True
                            End If
                        Case "pvPropertyURL"
                            ' In edit mode on the URL tab, the same rule applies as in
                            ' cbLinkToBimasaktiCore_ToggleStateChanged: the URL, internal id and
                            ' language fields are enabled only when the record is linked to the
                            ' core.
                            If peMode = R_Conductor.e_Mode.EditMode Then
                                If loDetail._LLINK_TO_BIMASAKTI_CORE Then
                                    txtPropertyURL.Enabled = True
                                    txtPropertyInternalId.Enabled = True
                                    cmbLanguage.Enabled = True
                                Else
                                    txtPropertyURL.Enabled = False
                                    txtPropertyInternalId.Enabled = False
                                    cmbLanguage.Enabled = False
                                End If
                            End If
                    End Select
                Else
                    Select Case CType(pvProperty.SelectedPage, Telerik.WinControls.UI.RadPageViewPage).Name
                        Case "pvPropertyProfile"
                            btnInactive.Enabled = False
                            btnActive.Enabled = False
                            btnUserAssignment.Enabled = False
                    End Select
                End If
            Else
                Select Case CType(pvProperty.SelectedPage, Telerik.WinControls.UI.RadPageViewPage).Name
                    Case "pvPropertyProfile"
                        btnInactive.Enabled = False
                        btnUserAssignment.Enabled = False
                        btnActive.Enabled = False
                End Select
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Runs before each save. It adds one error for each required field that is null, empty or
    ''' whitespace, so a record missing both its name and its city shows both messages at once. Any
    ''' collected error is thrown, and the thrown error stops the save.
    ''' </summary>
    Private Sub conBPM00100_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conBPM00100.R_Validation
        Dim loEx As New R_Exception
        Dim loData As BPM00100ServiceRef.BPM00100DTO = CType(poEntity, BPM00100ServiceRef.BPM00100DTO)
        Try
            With loData
                If String.IsNullOrWhiteSpace(._CPROPERTY_ID) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
                End If
                If String.IsNullOrWhiteSpace(._CPROPERTY_NAME) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
                End If
                If String.IsNullOrWhiteSpace(._CCONTACT_NAME) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
                End If
                If String.IsNullOrWhiteSpace(._CCONTACT_EMAIL) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004"))
                End If
                If String.IsNullOrWhiteSpace(._CSTATE_ID) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006"))
                End If
                If String.IsNullOrWhiteSpace(._CCITY) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS007"))
                End If
                ' For a record linked to the core, this cancels the save even when every required
                ' field is filled. Focus moves to the internal id only when no field error is being
                ' shown, so the field messages take priority.
                If ._LLINK_TO_BIMASAKTI_CORE AndAlso Not glCompanyInternalIdValid Then
                    plCancel = True
                    If Not loEx.Haserror Then
                        txtPropertyInternalId.Focus()
                    End If
                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If
    End Sub

    ''' <summary>
    ''' Stamps the user and language just before the service save. _CPROPERTY_FLAG is "PROPERTY"
    ''' while the profile tab is selected and "URL" on any other tab, so the saved record records
    ''' which tab was being edited.
    ''' </summary>
    Private Sub conBPM00100_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles conBPM00100.R_Saving
        Dim loEx As New R_Exception
        Dim loData As BPM00100ServiceRef.BPM00100DTO = CType(poEntity, BPM00100ServiceRef.BPM00100DTO)
        Try
            With loData
                ._CUSER_ID = VAR_CUSER_ID
                ._CLANG_ID = VAR_CLANG_ID
                ._CPROPERTY_FLAG = IIf(CType(pvProperty.SelectedPage, Telerik.WinControls.UI.RadPageViewPage).Name = "pvPropertyProfile", "PROPERTY", "URL")
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends the entity and the conductor mode to Svc_R_Save, and the returned DTO becomes the
    ''' conductor's result. If the call fails, poEntityResult is not set and the collected error is
    ''' thrown after the client is closed.
    ''' </summary>
    Private Sub conBPM00100_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conBPM00100.R_ServiceSave
        Dim loEx As R_Exception
        Dim loData As BPM00100ServiceRef.BPM00100DTO
        Dim loClient As BPM00100ServiceRef.BPM00100ServiceClient
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100ServiceRef.IBPM00100Service,
                                                             BPM00100ServiceRef.BPM00100ServiceClient)(e_ServiceClientType.R_ServiceDefault, cService)
        loEx = New R_Exception
        loData = New BPM00100ServiceRef.BPM00100DTO

        Try
            loData = loClient.Svc_R_Save(CType(poEntity, BPM00100ServiceRef.BPM00100DTO), peMode)
            If loData IsNot Nothing Then
                With loData

                End With
            End If
            poEntityResult = loData
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Stamps the company, language and user onto the entity, then asks the record service to
    ''' delete it. Errors are collected as in the other service handlers and thrown after the client
    ''' is closed.
    ''' </summary>
    Private Sub conBPM00100_R_ServiceDelete(poEntity As Object) Handles conBPM00100.R_ServiceDelete
        Dim loEx As R_Exception
        Dim loResult As New BPM00100ServiceRef.BPM00100DTO
        Dim loParam As BPM00100ServiceRef.BPM00100DTO
        Dim loClient As BPM00100ServiceRef.BPM00100ServiceClient
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100ServiceRef.IBPM00100Service,
                                                             BPM00100ServiceRef.BPM00100ServiceClient)(e_ServiceClientType.R_ServiceDefault, cService)
        loEx = New R_Exception
        loParam = CType(poEntity, BPM00100ServiceRef.BPM00100DTO)

        Try
            With loParam
                ._CCOMPANY_ID = VAR_CCOMP_ID
                ._CLANG_ID = VAR_CLANG_ID
                ._CUSER_ID = VAR_CUSER_ID
            End With

            loClient.Svc_R_Delete(loParam)

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' When the profile tab becomes selected in normal mode, the record is fetched again through
    ''' R_GetEntity, which runs R_ServiceGetRecord and then R_Display, so the button states match
    ''' the tab. An empty grid requests id "". In any other mode nothing is reloaded, so unsaved
    ''' edits stay on screen.
    ''' </summary>
    Private Sub pvProperty_SelectedPageChanged(sender As Object, e As EventArgs) Handles pvProperty.SelectedPageChanged
        If CType(pvProperty.SelectedPage, Telerik.WinControls.UI.RadPageViewPage).Name = "pvPropertyProfile" Then
            Dim loParam As BPM00100DTO
            If bsGvBPM00100.Count > 0 Then
                If conBPM00100.R_Mode = R_Conductor.e_Mode.NormalMode Then
                    loParam = New BPM00100DTO
                    loParam._CPROPERTY_ID = CType(bsGvBPM00100.Current, BPM00100ServiceRef.BPM00100DTO)._CPROPERTY_ID
                    loParam._CLANG_ID = VAR_CLANG_ID
                    conBPM00100.R_GetEntity(loParam)
                End If
            Else
                If conBPM00100.R_Mode = R_Conductor.e_Mode.NormalMode Then
                    loParam = New BPM00100DTO
                    loParam._CPROPERTY_ID = ""
                    loParam._CLANG_ID = VAR_CLANG_ID
                    conBPM00100.R_GetEntity(loParam)
                End If
            End If
        ElseIf CType(pvProperty.SelectedPage, Telerik.WinControls.UI.RadPageViewPage).Name = "pvPropertyURL" Then

        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks through R_LockingClient with program "BPM00100", table "BPM_PROPERTY" and
    ''' the company id as the key value. plSuccessLockUnlock is set only when poEntity is not
    ''' Nothing. Any exception carried in the locking result is then thrown.
    ''' </summary>
    Private Sub BPM00100_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loLock As R_LockPar = Nothing
        Dim loRtnLocking As R_LockingResult = New R_LockingResult
        Dim loUnlock As R_UnlockPar = Nothing

        If poEntity IsNot Nothing Then
            If peLockUnlock = R_eLockUnlock.LockRecord Then
                loLock.Company_Id = R_GlobalVar.CompId
                loLock.User_Id = R_GlobalVar.UserId
                loLock.Program_Id = "BPM00100"
                loLock.Table_Name = "BPM_PROPERTY"
                loLock.Key_Value = R_GlobalVar.CompId

                loRtnLocking = R_LockingClient.R_Lock(loLock)
            ElseIf peLockUnlock = R_eLockUnlock.UnlockRecord Then
                loUnlock.Company_Id = R_GlobalVar.CompId
                loUnlock.User_Id = R_GlobalVar.UserId
                loUnlock.Program_Id = "BPM00100"
                loUnlock.Table_Name = "BPM_PROPERTY"
                loUnlock.Key_Value = R_GlobalVar.CompId

                loRtnLocking = R_LockingClient.R_Unlock(loUnlock)
            End If

            plSuccessLockUnlock = loRtnLocking.IsSuccess
        End If
        If Not loRtnLocking.Exception Is Nothing Then
            loRtnLocking.Exception.ThrowExceptionIfErrors()
        End If
    End Sub
#End Region

#Region "ON CONTROLS EVENTS"
    ''' <summary>
    ''' Reloads the grid with the new filter. The guard skips the reload during init. The error is
    ''' shown here rather than thrown, because this handler runs from a control event.
    ''' </summary>
    Private Sub cbActive_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbActive.ToggleStateChanged
        Dim loEx As New R_Exception

        Try
            If glAfterInit = True Then
                gvBPM00100.R_RefreshGrid(New Object)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        R_DisplayException(loEx)
    End Sub

    ''' <summary>
    ''' Same reload-on-toggle rule as the Active filter checkbox, applied to the Inactive filter.
    ''' </summary>
    Private Sub cbInactive_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbInactive.ToggleStateChanged
        Dim loEx As New R_Exception

        Try
            If glAfterInit = True Then
                gvBPM00100.R_RefreshGrid(New Object)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        R_DisplayException(loEx)
    End Sub

    ''' <summary>
    ''' Same reload-on-toggle rule as the Active filter checkbox, applied to the New filter.
    ''' </summary>
    Private Sub cbNew_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbNew.ToggleStateChanged
        Dim loEx As New R_Exception

        Try
            If glAfterInit = True Then
                gvBPM00100.R_RefreshGrid(New Object)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        R_DisplayException(loEx)
    End Sub

    ''' <summary>
    ''' Activation chain. If the validity check returns exactly one row whose user is "All", the
    ''' popups are skipped and the flow goes straight to the yes/no prompt. Any other result (no
    ''' rows, several rows, or one named approver) opens the reason popup. A blank reason, or an
    ''' approval popup that leaves _LAPPROVAL False, ends the chain with no change. After approval,
    ''' the log is written before the yes/no prompt, so answering No still leaves the log entry.
    ''' </summary>
    Private Sub btnActive_Click(sender As Object, e As EventArgs) Handles btnActive.Click
        Dim loEx As New R_Exception
        Dim loResult As DialogResult
        ' The record sent to ActiveInactive is the one currently shown by the conductor's binding
        ' source, not the grid row.
        Dim loHeader As BPM00100DTO = CType(bsBPM00100.Current, BPM00100DTO)

        Try
            _loRtnSpValidity = RSP_ACTIVITY_VALIDITY("BP00300")

            If _loRtnSpValidity.Count = 1 AndAlso _loRtnSpValidity.FirstOrDefault._CAPPROVAL_USER = "All" Then
                GoTo MAIN
            Else
                ' PerformClick opens the popup, and the reason check below relies on
                ' btnReason_R_After_Open_Form having already stored the result.
                btnReason.PerformClick()
            End If

            If Not String.IsNullOrWhiteSpace(_REASON_RETURN) Then
                btnApproval.PerformClick()
                If _LAPPROVAL Then
                    'Create Activity/Approval Log 
                    RSP_CREATE_ACTIVITY_APPROVAL_LOG("BP00300")
                Else
                    GoTo END_PROG
                End If
            Else
                GoTo END_PROG
            End If

MAIN:
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesnoquestion"), "", MessageBoxButtons.YesNo)
            If loResult = Windows.Forms.DialogResult.Yes Then
                loHeader._CUSER_ID = VAR_CUSER_ID
                loHeader._CCOMPANY_ID = VAR_CCOMP_ID
                loHeader._CLANG_ID = VAR_CLANG_ID
                ActiveInactive(loHeader, "ACTIVE")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
' Both GoTo END_PROG jumps leave the Try block and land here. The collected error is shown only
' when there is one.
END_PROG:
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Deactivation chain. It matches btnActive_Click step for step, including the validity code
    ''' "BP00300", but uses the "_yesno2question" prompt and sends "INACTIVE".
    ''' </summary>
    Private Sub btnInactive_Click(sender As Object, e As EventArgs) Handles btnInactive.Click
        Dim loEx As New R_Exception
        Dim loResult As DialogResult
        Dim loHeader As BPM00100DTO = CType(bsBPM00100.Current, BPM00100DTO)

        Try
            _loRtnSpValidity = RSP_ACTIVITY_VALIDITY("BP00300")

            If _loRtnSpValidity.Count = 1 AndAlso _loRtnSpValidity.FirstOrDefault._CAPPROVAL_USER = "All" Then
                GoTo MAIN
            Else
                btnReason.PerformClick()
            End If

            If Not String.IsNullOrWhiteSpace(_REASON_RETURN) Then
                btnApproval.PerformClick()
                If _LAPPROVAL Then
                    'Create Activity/Approval Log 
                    RSP_CREATE_ACTIVITY_APPROVAL_LOG("BP00300")
                Else
                    GoTo END_PROG
                End If
            Else
                GoTo END_PROG
            End If

MAIN:
            loResult = R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_yesno2question"), "", MessageBoxButtons.YesNo)
            If loResult = Windows.Forms.DialogResult.Yes Then
                loHeader._CUSER_ID = VAR_CUSER_ID
                loHeader._CCOMPANY_ID = VAR_CCOMP_ID
                loHeader._CLANG_ID = VAR_CLANG_ID
                ActiveInactive(loHeader, "INACTIVE")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
END_PROG:
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Only OK stores the reason. On cancel _REASON_RETURN stays at the "" set by
    ''' RSP_ACTIVITY_VALIDITY, and that blank value ends the chain.
    ''' </summary>
    Private Sub btnReason_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles btnReason.R_After_Open_Form
        If poPopUpResult = Windows.Forms.DialogResult.OK Then
            _REASON_RETURN = CType(poPopUpEntityResult, String)
        End If
    End Sub

    Private Sub btnReason_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnReason.R_Before_Open_Form
        btnReason.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "blank")

        poTargetForm = New BPM00100Reason
    End Sub

    ''' <summary>
    ''' The popup result is read late-bound through _lCaptain and _CAPPROVAL_USER. If the popup is
    ''' cancelled or returns Nothing, _LAPPROVAL stays False, and the calling button handler then
    ''' ends without logging.
    ''' </summary>
    Private Sub btnApproval_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles btnApproval.R_After_Open_Form
        If poPopUpResult = Windows.Forms.DialogResult.OK Then
            If poPopUpEntityResult IsNot Nothing Then
                _LAPPROVAL = poPopUpEntityResult._lCaptain
                _CUSER_APPROVAL = poPopUpEntityResult._CAPPROVAL_USER
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the approval popup parameters. Dim loData(10) creates 11 slots, 0 to 10, of which
    ''' only 0 to 5 are filled, so 6 to 10 stay Nothing. DateTime.Now is stored as text through
    ''' implicit conversion. Slot 5 uses the same "id|reason" form as the log's reference info.
    ''' </summary>
    Private Sub btnApproval_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnApproval.R_Before_Open_Form
        btnApproval.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "Aprov")
        Dim loData(10) As String

        poTargetForm = New BPF00900Front.BPF00900
        loData(0) = VAR_CCOMP_ID
        loData(1) = "BPM00100"
        loData(2) = "BP00100"
        loData(3) = DateTime.Now
        loData(4) = VAR_CUSER_ID
        loData(5) = CType(bsGvBPM00100.Current, BPM00100ServiceRef.BPM00100DTO)._CPROPERTY_ID & "|" & _REASON_RETURN
        poParameter = New BPM00100ParameterDTO With {.loParam2 = loData, .loRtnSpValidity = _loRtnSpValidity}
    End Sub

    ''' <summary>
    ''' Hands a fixed access string to the framework for the user assignment popup.
    ''' </summary>
    Private Sub btnUserAssignment_R_Access_PopUp_Form(ByRef pcPopUpAccess As String) Handles btnUserAssignment.R_Access_PopUp_Form
        pcPopUpAccess = "A,U,D,P,V"
    End Sub

    ''' <summary>
    ''' Opens the user assignment popup for the current grid row, passing its property id and name.
    ''' </summary>
    Private Sub btnUserAssignment_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnUserAssignment.R_Before_Open_Form
        btnUserAssignment.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "UserAssignment")
        poTargetForm = New BPM00100UserAssignment
        Dim loParam As New BPM00100UAServiceRef.BPM00101DTO
        loParam._CPROPERTY_ID = CType(bsGvBPM00100.Current, BPM00100ServiceRef.BPM00100DTO)._CPROPERTY_ID
        loParam._CPROPERTY_NAME = CType(bsGvBPM00100.Current, BPM00100ServiceRef.BPM00100DTO)._CPROPERTY_NAME
        poParameter = loParam
    End Sub

    ''' <summary>
    ''' Works only in edit mode. Checking the box enables the URL, internal id and language fields,
    ''' and unchecking it disables them. In normal mode, the toggle leaves the fields as they are.
    ''' </summary>
    Private Sub cbLinkToBimasaktiCore_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles cbLinkToBimasaktiCore.ToggleStateChanged
        If conBPM00100.R_Mode = R_Conductor.e_Mode.EditMode Then
            If cbLinkToBimasaktiCore.Checked = True Then
                txtPropertyURL.Enabled = True
                txtPropertyInternalId.Enabled = True
                cmbLanguage.Enabled = True
            Else
                txtPropertyURL.Enabled = False
                txtPropertyInternalId.Enabled = False
                cmbLanguage.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the internal id lookup only in edit mode and only when the box holds text. Leaving
    ''' the box blank does not change glCompanyInternalIdValid.
    ''' </summary>
    Private Sub txtPropertyInternalId_LostFocus(sender As Object, e As EventArgs) Handles txtPropertyInternalId.LostFocus
        Dim loEx As New R_Exception
        Try
            If conBPM00100.R_Mode = R_Conductor.e_Mode.EditMode Then
                If Not String.IsNullOrWhiteSpace(txtPropertyInternalId.Text) Then
                    writeProcess()

                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed internal id through the SOAP web service. The client uses endpoint
    ''' configuration "WS_BMSSoap" with the address typed in txtPropertyInternalURL, and the same id
    ''' is passed as both arguments. No match sets the flag False, moves focus to the URL box and
    ''' shows PS008. An exception during the call is shown and leaves the flag unchanged.
    ''' </summary>
    Private Sub writeProcess()
        Dim iConInternal As New BPM00100Front.WS_GetPropertyRef.WS_BMSSoapClient("WS_BMSSoap", txtPropertyInternalURL.Text)
        Dim loEx As New R_Exception
        Dim lcLocalIp As String = ""
        ' The DNS lookups run outside the Try, so an exception there goes to
        ' txtPropertyInternalId_LostFocus, which catches and shows it.
        Dim strHostName As String = System.Net.Dns.GetHostName()
        Dim iphe As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(strHostName)

        For Each ipheal As System.Net.IPAddress In iphe.AddressList
            If ipheal.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                lcLocalIp = ipheal.ToString()
            End If
        Next

        Try
            Dim loTempPropertyDTO As New BPM00100Front.WS_GetPropertyRef.PropertyDTO

            ' Only the first returned entry is used. When the lookup returns no entries,
            ' FirstOrDefault gives Nothing, and the branch below treats that as an unknown id.
            loTempPropertyDTO = iConInternal.WS_GetProperty(txtPropertyInternalId.Text, txtPropertyInternalId.Text).FirstOrDefault

            If loTempPropertyDTO Is Nothing Then
                txtPropertyInternalURL.Focus()
                glCompanyInternalIdValid = False
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008"))
                ' The jump leaves the Try block so the PS008 error is shown at EndProcess.
                GoTo EndProcess
            Else
                ' When the lookup succeeds, the returned PropertyId is written to the internal id
                ' textbox and the flag becomes True.
                txtPropertyInternalId.Text = loTempPropertyDTO.PropertyId
                glCompanyInternalIdValid = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
EndProcess:
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub
#End Region

End Class
