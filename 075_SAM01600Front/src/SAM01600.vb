' Implements a Telerik form for picking a SQL Server instance and database and then checking a
' company against it through remote services. The two radio buttons set gcInstance. Mode 1 (same
' instance) lists databases straight away. Mode 2 (other instance) lists servers and enables the
' credential fields. Connect then lists databases using a MASTER connection string. Validation
' builds a database-specific string and calls CheckCompany. gcInstance and gcConnectionString are
' the form state shared by these steps, and the list loaders pass them to the streaming service
' through streaming context.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports SAM01600Common

Public Class SAM01600

    ''' <summary>
    ''' Used only by btnValidation_Click for the regular service client; the streaming address below
    ''' serves both list loaders.
    ''' </summary>
    Private C_ServiceName As String = "SAM01600Service/SAM01600Service/SAM01600Service.svc"
    Private C_ServiceNameStream As String = "SAM01600Service/SAM01600StreamingService/SAM01600StreamingService.svc"
    ''' <summary>
    ''' 0 until a radio button is switched on, then 1 for same instance or 2 for other instance;
    ''' sent to the services as InstanceMode.
    ''' </summary>
    Dim gcInstance As Integer
    ''' <summary>
    ''' Assigned only while gcInstance is 2, by Connect (MASTER database) and Validation (chosen
    ''' database). After switching back to mode 1 it keeps whatever an earlier mode-2 action stored.
    ''' </summary>
    Dim gcConnectionString As String

    ''' <summary>
    ''' Fills the placeholder text of the four input boxes from the front-end resource messages.
    ''' </summary>
    Private Sub SAM01600_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loResource As New SAM01600FrontResources.Resources_Dummy_Class()

        txtUserName.NullText = R_Utility.R_GetMessage(GetType(SAM01600FrontResources.Resources_Dummy_Class), "NullUserName")
        txtPass.NullText = R_Utility.R_GetMessage(GetType(SAM01600FrontResources.Resources_Dummy_Class), "NullPassword")
        txtCompId.NullText = R_Utility.R_GetMessage(GetType(SAM01600FrontResources.Resources_Dummy_Class), "NullCompanyID")
        txtCompName.NullText = R_Utility.R_GetMessage(GetType(SAM01600FrontResources.Resources_Dummy_Class), "NullCompanyName")

    End Sub

    ''' <summary>
    ''' ToggleStateChanged also fires when the button turns off, so only the On state acts. The
    ''' instance combo is cleared to index -1 so a stale server name is not shown in same-instance
    ''' mode.
    ''' </summary>
    Private Sub rbSameInstance_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rbSameInstance.ToggleStateChanged
        If (args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
            gcInstance = 1
            grpBoxDatabase.Enabled = True
            grpBoxCredential.Enabled = False
            cmbInstanceName.Enabled = False
            cmbInstanceName.SelectedIndex = -1
            ' Load failures are gathered and displayed rather than allowed to escape the event
            ' handler.
            Dim loEx As New R_Exception
            Try
                bsCmbDatabaseName.DataSource = LoadDatabaseName()
            Catch ex As Exception
                loEx.Add(ex)
            End Try
            If loEx.Haserror Then
                Me.R_DisplayException(loEx)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enables the credential fields but disables the database group; databases become selectable
    ''' only after Connect succeeds.
    ''' </summary>
    Private Sub rbOtherInstance_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rbOtherInstance.ToggleStateChanged
        If (args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
            gcInstance = 2
            Dim loEx As New R_Exception
            Try
                bsCmbInstanceName.DataSource = GetInstance()
            Catch ex As Exception
                loEx.Add(ex)
            End Try
            If loEx.Haserror Then
                Me.R_DisplayException(loEx)
            End If
            grpBoxCredential.Enabled = True
            cmbInstanceName.Enabled = True
            grpBoxDatabase.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the database list for the current mode. The mode and connection string travel as
    ''' streaming context, so they must be set before GetDatabaseName is called. The reply message
    ''' is read as byte chunks, recombined into DatabaseDTOnon objects and copied into
    ''' service-reference DTOs for binding.
    ''' </summary>
    Private Function LoadDatabaseName() As List(Of SAM01600StreamingServiceRef.DatabaseDTO)
        Dim lc_SAM01600StreamingService As SAM01600StreamingServiceRef.SAM01600StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01600StreamingServiceRef.ISAM01600StreamingService, SAM01600StreamingServiceRef.SAM01600StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim lcListOfResult As New List(Of SAM01600StreamingServiceRef.DatabaseDTO)
        Dim lcStream As System.ServiceModel.Channels.Message
        Dim llstReturn As List(Of DatabaseDTOnon)
        Dim llstResultListDatabase As IEnumerable(Of Byte())
        Try
            R_Utility.R_SetStreamingContext("InstanceMode", gcInstance)
            R_Utility.R_SetStreamingContext("ConnectionString", gcConnectionString)
            lcStream = lc_SAM01600StreamingService.GetDatabaseName()
            llstResultListDatabase = R_StreamUtility(Of Byte()).ReadFromMessage(lcStream)
            llstReturn = R_Utility.R_CombineData(Of DatabaseDTOnon)(llstResultListDatabase)
            ' Copying stops at the first Nothing entry, so any entries after it are dropped.
            For Each loReturn In llstReturn
                If Not loReturn Is Nothing Then
                    lcListOfResult.Add(New SAM01600StreamingServiceRef.DatabaseDTO With {._DatabaseName = loReturn.DatabaseName})
                Else
                    Exit For
                End If
            Next
            Return lcListOfResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not lc_SAM01600StreamingService Is Nothing Then
                If lc_SAM01600StreamingService.State <> ServiceModel.CommunicationState.Closed Then
                    lc_SAM01600StreamingService.Close()
                End If
                lc_SAM01600StreamingService = Nothing
            End If
        End Try
        ' Reached only after an exception was caught; the collected errors are rethrown to the
        ' caller's Catch.
        loEx.ThrowExceptionIfErrors()
    End Function
    ''' <summary>
    ''' Works like LoadDatabaseName but sends only InstanceMode, since listing servers needs no
    ''' connection string. All failures go through a single catch.
    ''' </summary>
    Private Function GetInstance() As List(Of SAM01600StreamingServiceRef.ServerDTO)
        Dim lc_SAM01600StreamingService As SAM01600StreamingServiceRef.SAM01600StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01600StreamingServiceRef.ISAM01600StreamingService, SAM01600StreamingServiceRef.SAM01600StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim lcListInstanceResult As New List(Of SAM01600StreamingServiceRef.ServerDTO)
        Dim lcStream As System.ServiceModel.Channels.Message
        Dim llstReturn As List(Of ServerDTOnon)
        Dim llstResultListServerName As IEnumerable(Of Byte())
        Try
            R_Utility.R_SetStreamingContext("InstanceMode", gcInstance)
            lcStream = lc_SAM01600StreamingService.GetServerName()
            llstResultListServerName = R_StreamUtility(Of Byte()).ReadFromMessage(lcStream)

            llstReturn = R_Utility.R_CombineData(Of ServerDTOnon)(llstResultListServerName)
            For Each loReturn In llstReturn
                If Not loReturn Is Nothing Then
                    lcListInstanceResult.Add(New SAM01600StreamingServiceRef.ServerDTO With {._ServerName = loReturn.ServerName})
                Else
                    Exit For
                End If
            Next
            Return lcListInstanceResult
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not lc_SAM01600StreamingService Is Nothing Then
                If lc_SAM01600StreamingService.State <> ServiceModel.CommunicationState.Closed Then
                    lc_SAM01600StreamingService.Close()
                End If
                lc_SAM01600StreamingService = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Function


    ''' <summary>
    ''' User name is checked before password, and Exit Try jumps straight to the error display. In
    ''' mode 2, instance SRV1 and user admin give "Server=SRV1;User
    ''' ID=admin;Password=…;Database=MASTER;…". If no instance is selected, SelectedValue.ToString
    ''' throws, and the exception is caught and shown.
    ''' </summary>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Dim loEx As New R_Exception
        Dim lcConnectionString As String = ""
        Try
            If String.IsNullOrEmpty(txtUserName.Text) Then
                loEx.Add("PS001", R_Utility.R_GetError(GetType(SAM01600FrontResources.Resources_Dummy_Class), "PS001").ErrDescp)
                Exit Try
            End If
            If String.IsNullOrEmpty(txtPass.Text) Then
                loEx.Add("PS002", R_Utility.R_GetError(GetType(SAM01600FrontResources.Resources_Dummy_Class), "PS002").ErrDescp)
                Exit Try
            End If
            If gcInstance = 2 Then
                lcConnectionString = "Server={0};User ID={1};Password={2};Database=MASTER;Persist Security Info=True"
                lcConnectionString = String.Format(lcConnectionString, cmbInstanceName.SelectedValue.ToString().Trim, txtUserName.Text.Trim, txtPass.Text.Trim)
                gcConnectionString = lcConnectionString
            End If
            ' In mode 1 the database list is reloaded with whatever gcConnectionString already
            ' holds.
            bsCmbDatabaseName.DataSource = LoadDatabaseName()
            grpBoxDatabase.Enabled = True
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' On any error the database group is disabled, so a list from an earlier attempt cannot be
        ' used for validation.
        If loEx.Haserror Then
            grpBoxDatabase.Enabled = False
            Me.R_DisplayException(loEx)
        End If
    End Sub
    ''' <summary>
    ''' Requires a company ID and a company name. In mode 2 it rebuilds the connection string with
    ''' the chosen database in place of MASTER, then sends ID, name, connection string, mode,
    ''' database and trimmed password to CheckCompany.
    ''' </summary>
    Private Sub btnValidation_Click(sender As Object, e As EventArgs) Handles btnValidation.Click
        Dim lcSAM01600Service As SAM01600ServiceRef.SAM01600ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01600ServiceRef.ISAM01600Service, SAM01600ServiceRef.SAM01600ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        Dim loEx As New R_Exception
        Dim lcConnectionString As String = ""
        Try
            If String.IsNullOrEmpty(txtCompId.Text) Then
                loEx.Add("PS003", R_Utility.R_GetError(GetType(SAM01600FrontResources.Resources_Dummy_Class), "PS003").ErrDescp)
                Exit Try
            End If
            If String.IsNullOrEmpty(txtCompName.Text) Then
                loEx.Add("PS004", R_Utility.R_GetError(GetType(SAM01600FrontResources.Resources_Dummy_Class), "PS004").ErrDescp)
                Exit Try
            End If
            If gcInstance = 2 Then
                lcConnectionString = "Server={0};User ID={1};Password={2};Database={3};Persist Security Info=True"
                lcConnectionString = String.Format(lcConnectionString, cmbInstanceName.SelectedValue.ToString().Trim, txtUserName.Text.Trim, txtPass.Text.Trim, cmbDatabaseName.SelectedValue.ToString().Trim)
                gcConnectionString = lcConnectionString
            End If
            ' cmbDatabaseName.SelectedValue.ToString throws when no database is selected; that
            ' error is caught and displayed like a service failure.
            lcSAM01600Service.CheckCompany(New SAM01600ServiceRef.ParameterDTO With {._CompanyID = txtCompId.Text, ._CompanyName = txtCompName.Text, ._ConnectionString = gcConnectionString, ._InstanceMode = gcInstance, ._DatabaseName = cmbDatabaseName.SelectedValue.ToString, ._DatabasePassword = txtPass.Text.Trim})
            ' The success message appears only when CheckCompany returns without throwing.
            R_FrontEnd.R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(SAM01600FrontResources.Resources_Dummy_Class), "_Success"))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not lcSAM01600Service Is Nothing Then
                If lcSAM01600Service.State <> ServiceModel.CommunicationState.Closed Then
                    lcSAM01600Service.Close()
                End If
                lcSAM01600Service = Nothing
            End If
        End Try
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

End Class
