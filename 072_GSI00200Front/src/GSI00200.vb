' A WinForms screen that lists audit-trail rows in a grid: user, action flag, audit date, field,
' reference, and old and new values. If another program opens it with a GSI00200DTO, the filter
' panel is hidden and the grid loads from that DTO's settings. Otherwise the user picks a module,
' program and date range, then presses refresh. The module combo's selected value feeds both the
' program lookup form and the program-description check. Each service-calling method builds its
' own client, passes inputs as streaming-context keys and closes the client in Finally. Errors go
' into an R_Exception that is thrown only after cleanup.
Imports System.ServiceModel
Imports R_Common
Imports R_FrontEnd
Imports System.Drawing
Imports Telerik.WinControls
Imports GSI00200Common
Imports RHAPSODY_LookUp.Common

Public Class GSI00200

#Region "Constant Service"

    ''' <summary>
    ''' Relative service addresses. The grid and combo loads use the streaming service. The
    ''' program-description check builds both a streaming and a non-streaming client on cServicePub.
    ''' </summary>
    Private Const cService As String = "GSI00200Service/GSI00200Service.svc"
    Private Const cStreamingService As String = "GSI00200Service/GSI00200StreamingService/GSI00200StreamingService.svc"
    Private Const cServicePub As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_Service.svc"


#End Region


#Region "Global Var"
    ''' <summary>
    ''' Field initializers run once, when the form instance is constructed. Company, user and
    ''' language are therefore fixed at that moment and later changes to R_GlobalVar are not seen.
    ''' </summary>
    Private VAR_COMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Private VAR_USER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Private VAR_LANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    ''' <summary>
    ''' Chooses where the grid handler takes its filters. False means the form's own controls; True
    ''' means the DTO handed in by a calling program.
    ''' </summary>
    Private glCallMode As Boolean = False
  
#End Region

    ''' <summary>
    ''' Entry point when the form is opened from a master. A non-null parameter switches the form
    ''' into call mode.
    ''' </summary>
    Private Sub GSI00200_R_Init_From_Master(poParameter As Object) Handles MyBase.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim loCallResult As GSI00200ServiceRef.GSI00200DTO = CType(poParameter, GSI00200ServiceRef.GSI00200DTO)

        Try
            btnLookupProgram.R_Title = R_Utility.R_GetMessage(GetType(GSI00200FrontResources.Resources_Dummy_Class), "_BtnLookUpProgram")

            If Not poParameter Is Nothing Then
                ' Set before R_RefreshGrid because the grid-load handler branches on glCallMode.
                ' The DTO passed to the refresh is what that handler casts from poEntity.
                glCallMode = True
                Me.Panel_1.Visible = False
                GvGridGSI00200.R_RefreshGrid(loCallResult)

            Else
                glCallMode = False
                Me.Panel_1.Visible = True
            End If

            ' The module combo is filled in both modes, after any grid load. This means a failure
            ' here is reported even when the grid already loaded.
            getCombo()
            Me.GvGridGSI00200.TableElement.RowHeight = 60

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Exceptions caught above are rethrown only here, so the whole init block runs before the
        ' error surfaces.
        loEx.ThrowExceptionIfErrors()
    End Sub

#Region "LOOKUP"
   
    ''' <summary>
    ''' Fills BsModule with the modules returned by getListCombo. An extra first entry with code "A"
    ''' and the localized "_ALL" text is placed ahead of them. The lookup and the program-id check
    ''' both translate "A" into an empty module id, meaning no module filter.
    ''' </summary>
    Private Sub getCombo()

        Dim lcClient As GSI00200StreamingServiceRef.GSI00200StreamingServiceClient
        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSI00200StreamingServiceRef.IGSI00200StreamingService, GSI00200StreamingServiceRef.GSI00200StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingService_Type, cStreamingService)


        Dim loRtn As List(Of GSI00200Common.GSI00200StreamingDTO)
        Dim loResult As System.ServiceModel.Channels.Message
        Dim loEx As New R_Exception
        Dim baseEnum As IEnumerable(Of Byte())
        Dim loRtn2 As New List(Of GSI00200Common.GSI00200StreamingDTO)


        Try
            ' getListCombo takes no arguments, so company and language reach the service only
            ' through these streaming-context keys. They must be set before the call.
            R_Common.R_Utility.R_SetStreamingContext("cCompanyId", VAR_COMP_ID)
            R_Common.R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)


            loResult = lcClient.getListCombo()
            ' The reply message is read as a sequence of byte arrays, and R_CombineData rebuilds
            ' them into typed DTOs.
            baseEnum = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
            loRtn = R_Common.R_Utility.R_CombineData(Of GSI00200Common.GSI00200StreamingDTO)(baseEnum)

            loRtn2.Add(New GSI00200Common.GSI00200StreamingDTO With {.cCodeModule = "A", .cDescModule = R_Utility.R_GetMessage(GetType(GSI00200FrontResources.Resources_Dummy_Class), "_ALL")})

            ' Copying stops at the first Nothing element. Any items after it are dropped, not
            ' skipped.
            For Each lotemp As GSI00200Common.GSI00200StreamingDTO In loRtn
                If Not lotemp Is Nothing Then
                    loRtn2.Add(lotemp)
                Else
                    Exit For
                End If
            Next

            BsModule.DataSource = loRtn2

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs on success and failure alike. The client is closed only if it is not already
            ' closed.
            If lcClient IsNot Nothing Then
                If lcClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


#End Region

#Region "Event Grid"
    ''' <summary>
    ''' Supplies the grid's rows. There are three sources: form filters, program/table from the
    ''' caller (iMode 1), or a by-reference search (any other iMode). All three are converted to
    ''' GSI00200StreamingDTO, so the grid sees one row type.
    ''' </summary>
    Private Sub GvGridGSI00200_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles GvGridGSI00200.R_ServiceGetListRecord

        Dim lcClient As GSI00200StreamingServiceRef.GSI00200StreamingServiceClient
        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of GSI00200StreamingServiceRef.IGSI00200StreamingService, GSI00200StreamingServiceRef.GSI00200StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingService_Type, cStreamingService)

        Dim loRtn As List(Of GSI00200Common.GSI00200StreamingDTO)
        Dim loRtn2 As New List(Of GSI00200Common.GSI00200StreamingDTO)
        Dim loRtn3 As List(Of GSI00200Common.RSP_GET_CHGBYREF_DTO)
        Dim loResult As System.ServiceModel.Channels.Message
        Dim loEx As New R_Exception
        Dim baseEnum As IEnumerable(Of Byte())


        Try

            ' Filter mode. The program id is trimmed and the table id is sent empty. Both dates
            ' are turned into strings by setStringFromDateTime before going into the context.
            If glCallMode = False Then

                R_Common.R_Utility.R_SetStreamingContext("cCompanyId", VAR_COMP_ID)
                R_Common.R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)
                R_Common.R_Utility.R_SetStreamingContext("cProgramId", txtProgramId.Text.Trim())
                R_Common.R_Utility.R_SetStreamingContext("cTableId", "")
                R_Common.R_Utility.R_SetStreamingContext("cFromDate", setStringFromDateTime(DtpForm.Value))
                R_Common.R_Utility.R_SetStreamingContext("cToDate", setStringFromDateTime(DtpTo.Value))

                loResult = lcClient.getGridList()
                baseEnum = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
                loRtn = R_Common.R_Utility.R_CombineData(Of GSI00200Common.GSI00200StreamingDTO)(baseEnum)

                For Each lotemp As GSI00200Common.GSI00200StreamingDTO In loRtn
                    If Not lotemp Is Nothing Then

                        ' Copies the listed fields into a fresh DTO. The only conversion is the
                        ' audit date: the service's string cAuditDate is parsed into dAuditDate by
                        ' setDateTimeFromString.
                        loRtn2.Add(New GSI00200Common.GSI00200StreamingDTO With {.cRecid = lotemp.cRecid, .cUserId = lotemp.cUserId, .cActionFlag = lotemp.cActionFlag, .dAuditDate = setDateTimeFromString(lotemp.cAuditDate), .cInfoValue = lotemp.cInfoValue, .cFieldId = lotemp.cFieldId, .cReference = lotemp.cReference, .cOldValue = lotemp.cOldValue, .cNewValue = lotemp.cNewValue})

                    Else
                        Exit For
                    End If
                Next

            ElseIf glCallMode = True Then
                Dim loDto As GSI00200ServiceRef.GSI00200DTO = CType(poEntity, GSI00200ServiceRef.GSI00200DTO)

                ' Caller mode with iMode 1. Program and table come from the caller's DTO and both
                ' dates are sent empty. Company and language still come from the form's globals.
                If loDto._iMode = 1 Then

                    R_Common.R_Utility.R_SetStreamingContext("cCompanyId", VAR_COMP_ID)
                    R_Common.R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)
                    R_Common.R_Utility.R_SetStreamingContext("cProgramId", loDto._cProgramId)
                    R_Common.R_Utility.R_SetStreamingContext("cTableId", loDto._cTableId)
                    R_Common.R_Utility.R_SetStreamingContext("cFromDate", "")
                    R_Common.R_Utility.R_SetStreamingContext("cToDate", "")

                    loResult = lcClient.getGridList()
                    baseEnum = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
                    loRtn = R_Common.R_Utility.R_CombineData(Of GSI00200Common.GSI00200StreamingDTO)(baseEnum)

                    For Each lotemp As GSI00200Common.GSI00200StreamingDTO In loRtn
                        If Not lotemp Is Nothing Then

                            loRtn2.Add(New GSI00200Common.GSI00200StreamingDTO With {.cRecid = lotemp.cRecid, .cUserId = lotemp.cUserId, .cActionFlag = lotemp.cActionFlag, .dAuditDate = setDateTimeFromString(lotemp.cAuditDate), .cInfoValue = lotemp.cInfoValue, .cFieldId = lotemp.cFieldId, .cReference = lotemp.cReference, .cOldValue = lotemp.cOldValue, .cNewValue = lotemp.cNewValue})

                        Else
                            Exit For
                        End If
                    Next
                Else

                    ' Any iMode other than 1 searches by reference. All ten key values, all ten
                    ' reference values, and company, group, mode and language are taken from the
                    ' caller's DTO, not from the form's globals. The whole dictionary is applied
                    ' in one call.
                    Dim lcCurrContext As New Dictionary(Of String, Object)()
                    lcCurrContext("cKeyValue1") = loDto._cKeyValue1
                    lcCurrContext("cKeyValue2") = loDto._cKeyValue2
                    lcCurrContext("cKeyValue3") = loDto._cKeyValue3
                    lcCurrContext("cKeyValue4") = loDto._cKeyValue4
                    lcCurrContext("cKeyValue5") = loDto._cKeyValue5
                    lcCurrContext("cKeyValue6") = loDto._cKeyValue6
                    lcCurrContext("cKeyValue7") = loDto._cKeyValue7
                    lcCurrContext("cKeyValue8") = loDto._cKeyValue8
                    lcCurrContext("cKeyValue9") = loDto._cKeyValue9
                    lcCurrContext("cKeyValue10") = loDto._cKeyValue10
                    lcCurrContext("cReferenceValue1") = loDto._cReferenceValue1
                    lcCurrContext("cReferenceValue2") = loDto._cReferenceValue2
                    lcCurrContext("cReferenceValue3") = loDto._cReferenceValue3
                    lcCurrContext("cReferenceValue4") = loDto._cReferenceValue4
                    lcCurrContext("cReferenceValue5") = loDto._cReferenceValue5
                    lcCurrContext("cReferenceValue6") = loDto._cReferenceValue6
                    lcCurrContext("cReferenceValue7") = loDto._cReferenceValue7
                    lcCurrContext("cReferenceValue8") = loDto._cReferenceValue8
                    lcCurrContext("cReferenceValue9") = loDto._cReferenceValue9
                    lcCurrContext("cReferenceValue10") = loDto._cReferenceValue10
                    lcCurrContext("cCompanyId") = loDto._cCompanyId
                    lcCurrContext("cGroupId") = loDto._cGroupId
                    lcCurrContext("iMode") = loDto._iMode
                    lcCurrContext("cLangId") = loDto._cLangId


                    R_Common.R_Utility.R_SetStreamingContext(lcCurrContext)

                    loResult = lcClient.getGridByReference()
                    baseEnum = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
                    ' This service returns RSP_GET_CHGBYREF_DTO with upper-case field names.
                    loRtn3 = R_Common.R_Utility.R_CombineData(Of GSI00200Common.RSP_GET_CHGBYREF_DTO)(baseEnum)

                    For Each lotemp As GSI00200Common.RSP_GET_CHGBYREF_DTO In loRtn3
                        If Not lotemp Is Nothing Then

                            ' Same mapping as the other branches. Here DAUDIT_DATE is assigned
                            ' directly, with no string parsing.
                            loRtn2.Add(New GSI00200Common.GSI00200StreamingDTO With {.cRecid = lotemp.CRECID, .cUserId = lotemp.CUSER_ID, .cActionFlag = lotemp.CACTION_FLAG, .dAuditDate = lotemp.DAUDIT_DATE, .cInfoValue = lotemp.CINFO_VALUE, .cFieldId = lotemp.CFIELD_ID, .cReference = lotemp.CREFERENCE, .cOldValue = lotemp.COLD_VALUE, .cNewValue = lotemp.CNEW_VALUE})

                        Else
                            Exit For
                        End If
                    Next

                End If


            End If


            ' Reached only if no exception occurred. On failure poListEntityResult is left
            ' untouched and the error is thrown below.
            poListEntityResult = loRtn2

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Lookup Btn"

    ''' <summary>
    ''' Prepares the program lookup. It opens LookUpForm with a GENERAL_PUB_DTO flagged "GSL08000",
    ''' scoped to the current company, language and module.
    ''' </summary>
    Private Sub btnLookupProgram_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupProgram.R_Before_Open_Form
        poTargetForm = New RHAPSODY_LookUp.LookUpForm

        Dim loPoint As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO()
        loPoint._cLookUpSenderFlag = "GSL08000"

        loPoint._cCompanyId = VAR_COMP_ID
        loPoint._cForeignLanguage = VAR_LANG_ID

        ' The "All" entry (code "A") becomes an empty module id. For example, choosing "All" sends
        ' "" while choosing a real module sends its code.
        If cmbModule.SelectedValue = "A" Then
            loPoint._cModuleId = ""
        Else
            loPoint._cModuleId = CStr(Me.cmbModule.SelectedValue)
        End If

        poParameter = loPoint
    End Sub

    ''' <summary>
    ''' Fills both program boxes from the object the lookup returns. Properties are read by name at
    ''' run time, and a Nothing return (lookup cancelled) changes nothing. Any error previously
    ''' shown on the description box is cleared.
    ''' </summary>
    Private Sub btnLookupProgram_R_Return_LookUp(ByVal poReturnObject As Object) Handles btnLookupProgram.R_Return_LookUp
        If (poReturnObject IsNot Nothing) Then
            Me.ErrorProvider.SetError(txtProgramdesc, "")

            txtProgramId.Text = poReturnObject.cProgramId
            txtProgramdesc.Text = poReturnObject.cProgramName

        End If
    End Sub
    ''' <summary>
    ''' Validates a typed program id when the box loses focus. It uses the same "GSL08000" flag and
    ''' module rule as the lookup, and asks the non-streaming service for the program's description.
    ''' </summary>
    Private Sub txtProgramId_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProgramId.LostFocus

        Dim lcClient As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.RHAPSODY_PUB_StreamingServiceClient
        lcClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.IRHAPSODY_PUB_StreamingService, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.RHAPSODY_PUB_StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingService_Type, cServicePub)

        Dim lcClientNonstreaming As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient
        lcClientNonstreaming = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.IRHAPSODY_PUB_Service, RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.RHAPSODY_PUB_ServiceClient)(R_FrontEnd.e_ServiceClientType.Default_Type, cServicePub)

        Dim loDTO As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO

        Try
        ' A non-blank id is looked up. A blank id clears the description and the error. Because
        ' there is no Catch, service exceptions propagate to the event's caller once Finally has
        ' closed both clients.
        If Not String.IsNullOrWhiteSpace(txtProgramId.Text) Then
            With loDTO
                ._cCompanyId = VAR_COMP_ID
                ._cLookUpSenderFlag = "GSL08000"
                If cmbModule.SelectedValue = "A" Then
                    ._cModuleId = ""
                Else
                    ._cModuleId = CStr(Me.cmbModule.SelectedValue)
                End If
                ._cForeignLanguage = VAR_LANG_ID
                ._cProgramId = txtProgramId.Text.Trim
            End With


            Dim loGet As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GSL08000DescDTO
            loGet = lcClientNonstreaming.getLookUpProgramListDesc(loDTO)
            If (loGet IsNot Nothing) Then
                txtProgramdesc.Text = loGet.cProgramName

                Me.ErrorProvider.SetError(txtProgramdesc, "")

            Else
                ' A Nothing result means no matching program. The description box is flagged with
                ' the "PS001" message, and its old text is left as it was.
                Me.ErrorProvider.SetError(txtProgramdesc, R_Utility.R_GetMessage(GetType(GSI00200FrontResources.Resources_Dummy_Class), "PS001").ToString())
            End If
        ElseIf String.IsNullOrWhiteSpace(txtProgramId.Text) Then
            Me.ErrorProvider.SetError(txtProgramdesc, "")
            txtProgramdesc.Text = ""
        End If
        Finally
            ' Both clients are closed here, whichever path ran and whether or not an exception
            ' occurred.
            If lcClientNonstreaming IsNot Nothing Then
                If lcClientNonstreaming.State <> ServiceModel.CommunicationState.Closed Then
                    lcClientNonstreaming.Close()
                End If
                lcClientNonstreaming = Nothing
            End If
            If lcClient IsNot Nothing Then
                If lcClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Reloads the grid. In filter mode the handler ignores poEntity and reads the form's controls,
    ''' so a bare Object serves as the entity.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        GvGridGSI00200.R_RefreshGrid(New Object())
    End Sub

End Class
