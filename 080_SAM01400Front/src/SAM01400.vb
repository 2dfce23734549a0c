' Edits two system parameters, "ChooseCompanyAtLoginPage" and "SecurityAndAccountPolicy", through
' the rcSystemParameter conductor and the SAM01400 service. On init the form builds a DTO that
' holds both parameter rows with empty values and hands it to the conductor to load. The
' get-record handler fetches the stored values, and the display handler maps them onto the
' checkbox and radio buttons. In edit mode the saving handler writes the control states back into
' the same rows before the save handler sends them to the service. Entering edit mode also asks
' the service for a company count to decide whether the checkbox may change.
Imports R_FrontEnd
Imports R_Common
Imports SAM01400Front.GST0100ServiceRef
Imports SAM01400FrontResources

Public Class SAM01400
    ''' <summary>
    ''' Relative service address shared by every service call on this form.
    ''' </summary>
    Private C_ServiceName As String = "SAM01400Service/SAM01400Service.svc"

    Private Sub rcSystemParameter_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcSystemParameter.R_Display
        ' Only Normal and EDIT modes refresh the controls, and rows with any other parameter ID
        ' are ignored.
        If peMode = R_Conductor.e_Mode.Normal OrElse peMode = R_Conductor.e_Mode.EDIT Then
            Dim loEntity As SAM01400DTO

            loEntity = CType(poEntity, SAM01400DTO)

            For Each loService As SAM01400DTOCollection In loEntity._oGST0100DTOCollection
                If loService._CPARAMETER_ID = "ChooseCompanyAtLoginPage" Then
                    ' The value must equal lowercase "true" exactly, so an empty value, "True" or
                    ' anything else leaves the box unchecked.
                    rrcbChooseCompanyAtLoginPage.Checked = CType(IIf(loService._CPARAMETER_VALUE = "true", True, False), Boolean)
                ElseIf loService._CPARAMETER_ID = "SecurityAndAccountPolicy" Then
                    If loService._CPARAMETER_VALUE = "byuser" Then
                        rrrbByUser.CheckState = CheckState.Checked
                    ElseIf loService._CPARAMETER_VALUE = "bycompany" Then
                        rrrbByCompany.CheckState = CheckState.Checked
                    Else
                        ' Any other value, including the empty string seeded at init, selects
                        ' None.
                        rrrbNone.CheckState = CheckState.Checked
                    End If
                End If
            Next
            loEntity = Nothing
        End If
    End Sub

    Private Sub rcSystemParameter_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles rcSystemParameter.R_Saving
        ' Control states are copied back only when saving in EDIT mode; in other modes the rows
        ' are sent as loaded.
        If peMode = R_Conductor.e_Mode.EDIT Then
            Dim loEntity As SAM01400DTO

            loEntity = CType(poEntity, SAM01400DTO)

            For Each loService As SAM01400DTOCollection In loEntity._oGST0100DTOCollection
                If loService._CPARAMETER_ID = "ChooseCompanyAtLoginPage" Then
                    loService._CPARAMETER_VALUE = CType(IIf(rrcbChooseCompanyAtLoginPage.Checked = True, "true", "false"), String)
                ElseIf loService._CPARAMETER_ID = "SecurityAndAccountPolicy" Then
                    ' ByUser is tested before ByCompany, so if both are not unchecked, "byuser"
                    ' wins; if neither is set, "none" is stored.
                    If rrrbByUser.CheckState <> CheckState.Unchecked Then
                        loService._CPARAMETER_VALUE = "byuser"
                    ElseIf rrrbByCompany.CheckState <> CheckState.Unchecked Then
                        loService._CPARAMETER_VALUE = "bycompany"
                    Else
                        loService._CPARAMETER_VALUE = "none"
                    End If
                End If
            Next
            loEntity = Nothing
        End If
    End Sub

    Private Sub rcSystemParameter_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles rcSystemParameter.R_ServiceGetRecord
        Dim loEx As New R_Exception
        Dim loClient As SAM01400ServiceClient

        ' Each call opens its own client and closes it in Finally even when the call throws, so
        ' the collected error is rethrown only after the client is closed.
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM01400Service, SAM01400ServiceClient)(e_ServiceClientType.x86ClientService, C_ServiceName)
        Try
            poEntityResult = loClient.Svc_R_GetRecord(CType(poEntity, SAM01400DTO))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loClient.Close()
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub rcSystemParameter_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles rcSystemParameter.R_ServiceSave
        Dim loEx As New R_Exception
        Dim loClient As SAM01400ServiceClient

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM01400Service, SAM01400ServiceClient)(e_ServiceClientType.x86ClientService, C_ServiceName)
        Try
            ' The conductor's mode is forwarded, so the service receives it together with the
            ' edited rows.
            poEntityResult = loClient.Svc_R_Save(CType(poEntity, SAM01400DTO), peMode)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loClient.Close()
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub SAM01400_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loException As New R_Exception
        Dim loResources As New Resources_Dummy_Class
        Try
            Dim loParam As New SAM01400DTO
            ' The parameter IDs seeded here must match the strings compared in the display and
            ' saving handlers; a row with another ID would pass through both handlers unchanged.
            loParam._oGST0100DTOCollection = New List(Of SAM01400DTOCollection)
            Dim loService As New SAM01400DTOCollection

            loService._CPARAMETER_ID = "ChooseCompanyAtLoginPage"
            loService._CPARAMETER_VALUE = ""
            loParam._oGST0100DTOCollection.Add(loService)

            loService = New SAM01400DTOCollection

            loService._CPARAMETER_ID = "SecurityAndAccountPolicy"
            loService._CPARAMETER_VALUE = ""
            loParam._oGST0100DTOCollection.Add(loService)

            ' Loading runs before the header titles are set, so if it throws, the titles are
            ' skipped and the error is rethrown at the end.
            rcSystemParameter.R_GetEntity(loParam)

            Me.R_Components = Me.components
            Me.preDock.R_HeaderTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Title")
            Me.R_HeaderTitle = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Title1")
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    Private Sub SAM01400_R_LockUnlock(ByVal peLockUnlock As R_eLockUnlock, _
           ByVal poEntity As Object, _
           ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        ' Lock and unlock always report success, and no lock is taken.
        plSuccessLockUnlock = True
    End Sub

    Private Sub preDock_R_InstantiateDock(ByRef poTargetForm As R_FrontEnd.R_FormBase) Handles preDock.R_InstantiateDock
        poTargetForm = New SAM01400Front.GST0200
    End Sub

    Private Sub rcSystemParameter_R_SetEdit(plEnable As Boolean) Handles rcSystemParameter.R_SetEdit
        ' Leaving edit mode disables the checkbox and clears the note, while entering edit mode
        ' defers the decision to the service's company count.
        If plEnable = False Then
            rrcbChooseCompanyAtLoginPage.Enabled = False
            lblNote.Text = ""
        Else
            SetChooseCompanyAtLoginPage()
        End If
    End Sub

    Private Sub SetChooseCompanyAtLoginPage()
        Dim loEx As New R_Exception
        Dim loResources As New Resources_Dummy_Class
        Dim loClient As SAM01400ServiceClient
        Dim lnResult As Integer

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM01400Service, SAM01400ServiceClient)(e_ServiceClientType.x86ClientService, C_ServiceName)
        Try
            lnResult = loClient.CheckCompany
            ' For example, a count of 2 locks the checkbox and shows the "_Note" message, while 0
            ' or 1 lets the user change it.
            If lnResult > 1 Then
                rrcbChooseCompanyAtLoginPage.Enabled = False
                lblNote.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_Note")
            Else
                rrcbChooseCompanyAtLoginPage.Enabled = True
                lblNote.Text = ""
            End If
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loClient.Close()
        End Try
        ' If CheckCompany throws, the checkbox and note keep whatever state they had before the
        ' error is rethrown.
        loEx.ThrowExceptionIfErrors()

    End Sub
End Class
