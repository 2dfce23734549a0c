' This form queries audit history from a streaming service and shows it in gvResult. It works in
' one of two modes, chosen once at init by whether a parameter arrives. With no parameter, it
' fills the filter combos from the service, and btnView builds a ParameterDTO from the enabled
' filters. With a parameter, it locks the filter group and refreshes the grid with that parameter
' directly. Either way, gvResult.R_RefreshGrid raises R_ServiceGetListRecord. There,
' _glFromOtherForm picks the service operation and the streaming context keys to send, and the
' checkbox handler keeps each optional filter's enabled state and contents in step with its
' checkbox.
Imports R_FrontEnd
Imports R_Common
Imports GSI00100Common

Public Class GSI00100
    ''' <summary>
    ''' Relative service path shared by every streaming client this form creates.
    ''' </summary>
    Private C_ServiceNameStream As String = "GSI00100Service/GSI00100StreamingService/GSI00100StreamingService.svc"
    ''' <summary>
    ''' _CUSERID and _CCOMPID are filled only in the no-parameter branch of init; in the parameter
    ''' branch they stay Nothing.
    ''' </summary>
    Private _CUSERID As String
    Private _CCOMPID As String
    ''' <summary>
    ''' Set to True only when init receives a parameter and never reset, so it fixes the grid
    ''' handler's branch for the life of the form.
    ''' </summary>
    Dim _glFromOtherForm As Boolean = False
    ''' <summary>
    ''' Runs once when the form opens; poParameter decides between the interactive filter screen and
    ''' a direct lookup.
    ''' </summary>
    Private Sub GSI00100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loResources As New GSI00100FrontResources.Resources_Dummy_Class
        If poParameter Is Nothing Then
            _CUSERID = R_GlobalVar.UserId
            _CCOMPID = R_GlobalVar.CompId

            ' Each combo loader is a synchronous service round trip, and any failure propagates
            ' out of init. _GetCmbByField sends _CCOMPID, so the company id above must be assigned
            ' before these calls.
            bsCmbGroup.DataSource = _GetCmbGroup()
            bsCmbByField.DataSource = _GetCmbByField()
            bsCmbUser.DataSource = _GetCmbUser()
            bsCmbAction.DataSource = _GetCmbAction()
            bsCmbProgram.DataSource = _GetCmbProgram()

            ' Puts every optional filter into its inactive state (disabled, dates cleared); only
            ' turning its checkbox on enables it.
            _DisableControl()

            ' All five checkboxes share one handler, which tells them apart by control Name.
            AddHandler cbByField.ToggleStateChanged, AddressOf checkBox_ToggleStateChanged
            AddHandler cbUser.ToggleStateChanged, AddressOf checkBox_ToggleStateChanged
            AddHandler cbAction.ToggleStateChanged, AddressOf checkBox_ToggleStateChanged
            AddHandler cbProgram.ToggleStateChanged, AddressOf checkBox_ToggleStateChanged
            AddHandler cbDate.ToggleStateChanged, AddressOf checkBox_ToggleStateChanged
        Else
            ' The filter group is disabled, so btnView cannot replace the passed parameter with
            ' one built from the filters.
            _glFromOtherForm = True
            grpBoxFilter.Enabled = False
            ' The grid handler casts this parameter to ParameterDTO and reads CCOMPANY_ID,
            ' CTABLE_ID, CFILTER_MODE and CPK_FILTER from it, so the caller must pass that type
            ' with those fields set.
            gvResult.R_RefreshGrid(poParameter)
        End If
    End Sub

    ''' <summary>
    ''' Reports success on every call without doing any lock work.
    ''' </summary>
    Private Sub GSI00100_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        plSuccessLockUnlock = True
    End Sub
#Region "RadCombo"
    ''' <summary>
    ''' Gets a stream-type client and reads the reply message as a CmbDTO sequence. It copies CCODE
    ''' and CVALUE into a fresh list and stops at the first Nothing entry. Exceptions are collected
    ''' into loException and raised by ThrowExceptionIfErrors. _GetCmbUser and _GetCmbProgram follow
    ''' the same steps with their own service operation.
    ''' </summary>
    Private Function _GetCmbGroup() As List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loClient As GSI00100StreamingServiceRef.GSI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSI00100StreamingServiceRef.IGSI00100StreamingService, GSI00100StreamingServiceRef.GSI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamType, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loStream As IEnumerable(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResult As New List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResultMessage As System.ServiceModel.Channels.Message
        Dim loResultInfo As GSI00100StreamingServiceRef.CmbDTO
        Try
            loResultMessage = loClient.GetCmbGroup()
            loStream = R_StreamUtility(Of GSI00100StreamingServiceRef.CmbDTO).ReadFromMessage(loResultMessage)
            For Each loResultInfo In loStream
                If (loResultInfo IsNot Nothing) Then
                    loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = loResultInfo.CCODE, .CVALUE = loResultInfo.CVALUE})
                Else
                    ' A Nothing entry ends the read, so any items after it are dropped.
                    Exit For
                End If
            Next loResultInfo
            Return loResult
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Function
    ''' <summary>
    ''' Same flow as _GetCmbGroup, except the company id is sent with the request.
    ''' </summary>
    Private Function _GetCmbByField() As List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loClient As GSI00100StreamingServiceRef.GSI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSI00100StreamingServiceRef.IGSI00100StreamingService, GSI00100StreamingServiceRef.GSI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamType, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loStream As IEnumerable(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResult As New List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResultMessage As System.ServiceModel.Channels.Message
        Dim loResultInfo As GSI00100StreamingServiceRef.CmbDTO
        Try
            ' Set before the call so the value is in the streaming context when GetCmbByField
            ' runs; if _CCOMPID is still Nothing, Nothing is sent.
            R_Utility.R_SetStreamingContext("CCOMPANY_ID", _CCOMPID)

            loResultMessage = loClient.GetCmbByField()
            loStream = R_StreamUtility(Of GSI00100StreamingServiceRef.CmbDTO).ReadFromMessage(loResultMessage)
            For Each loResultInfo In loStream
                If (loResultInfo IsNot Nothing) Then
                    loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = loResultInfo.CCODE, .CVALUE = loResultInfo.CVALUE})
                Else
                    Exit For
                End If
            Next loResultInfo
            Return loResult
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Function
    Private Function _GetCmbUser() As List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loClient As GSI00100StreamingServiceRef.GSI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSI00100StreamingServiceRef.IGSI00100StreamingService, GSI00100StreamingServiceRef.GSI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamType, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loStream As IEnumerable(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResult As New List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResultMessage As System.ServiceModel.Channels.Message
        Dim loResultInfo As GSI00100StreamingServiceRef.CmbDTO
        Try
            loResultMessage = loClient.GetCmbUser()
            loStream = R_StreamUtility(Of GSI00100StreamingServiceRef.CmbDTO).ReadFromMessage(loResultMessage)
            For Each loResultInfo In loStream
                If (loResultInfo IsNot Nothing) Then
                    loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = loResultInfo.CCODE, .CVALUE = loResultInfo.CVALUE})
                Else
                    Exit For
                End If
            Next loResultInfo
            Return loResult
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Function
    Private Function _GetCmbProgram() As List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loClient As GSI00100StreamingServiceRef.GSI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSI00100StreamingServiceRef.IGSI00100StreamingService, GSI00100StreamingServiceRef.GSI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamType, C_ServiceNameStream)
        Dim loException As New R_Exception
        Dim loStream As IEnumerable(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResult As New List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResultMessage As System.ServiceModel.Channels.Message
        Dim loResultInfo As GSI00100StreamingServiceRef.CmbDTO
        Try
            loResultMessage = loClient.GetCmbProgram()
            loStream = R_StreamUtility(Of GSI00100StreamingServiceRef.CmbDTO).ReadFromMessage(loResultMessage)
            For Each loResultInfo In loStream
                If (loResultInfo IsNot Nothing) Then
                    loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = loResultInfo.CCODE, .CVALUE = loResultInfo.CVALUE})
                Else
                    Exit For
                End If
            Next loResultInfo
            Return loResult
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Function
    ''' <summary>
    ''' Built locally with no service call. The three CCODE values I, U and D pair with their CVALUE
    ''' labels for cmbAction.
    ''' </summary>
    Private Function _GetCmbAction() As List(Of GSI00100StreamingServiceRef.CmbDTO)
        Dim loResult As New List(Of GSI00100StreamingServiceRef.CmbDTO)
        loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = "I", .CVALUE = "INSERT"})
        loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = "U", .CVALUE = "UPDATE"})
        loResult.Add(New GSI00100StreamingServiceRef.CmbDTO With {.CCODE = "D", .CVALUE = "DELETE"})
        Return loResult
    End Function

#End Region

#Region "Grid BasicOnly"

    ''' <summary>
    ''' Builds the filter parameter from the controls. Multi-select combos give comma-joined values,
    ''' and dates use the yyyyMMdd form (four-digit year, two-digit month, two-digit day). Disabled
    ''' filters were cleared by the checkbox handler, so they contribute whatever an empty selection
    ''' yields.
    ''' </summary>
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Dim loEx = New R_Exception()
        Dim loParameter As New GSI00100StreamingServiceRef.ParameterDTO

        Try
            With loParameter
                .CCOMPANY_ID = _CCOMPID
                .CGROUP_LIST = cmbGroup.R_GetValue(",")
                .CFIELD_LIST = cmbByField.R_GetValue(",")
                ' When the picker was set to Nothing by _DisableControl or by unchecking cbDate,
                ' the field gets Nothing instead of a formatted string. IIf evaluates both
                ' branches before choosing.
                .CDATE_FROM = IIf(dtpFrom.Value = Nothing, Nothing, dtpFrom.Value.ToString("yyyyMMdd"))
                .CDATE_TO = IIf(dtpTo.Value = Nothing, Nothing, dtpTo.Value.ToString("yyyyMMdd"))
                .CUSER_LIST = cmbUser.R_GetValue(",")
                .CACTION_LIST = cmbAction.R_GetValue(",")
                .CPROGRAM_LIST = cmbProgram.R_GetValue(",")
            End With
            ' Raises R_ServiceGetListRecord with loParameter as poEntity.
            gvResult.R_RefreshGrid(loParameter)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors here are shown to the user rather than rethrown, so a failed query leaves the
        ' form open.
        If loEx.Haserror = True Then
            Me.R_DisplayException(loEx)
        End If
    End Sub
    ''' <summary>
    ''' Supplies the grid's rows. Both branches cast poEntity to ParameterDTO, so the grid must be
    ''' refreshed with that type.
    ''' </summary>
    Private Sub gvResult_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvResult.R_ServiceGetListRecord
        Dim loClient As GSI00100StreamingServiceRef.GSI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSI00100StreamingServiceRef.IGSI00100StreamingService, GSI00100StreamingServiceRef.GSI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamType, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim loTempListStream As New List(Of GSI00100Common.GSI00100DTOnon)
        Dim loTempList As List(Of GSI00100Common.GSI00100DTOnon)
        Dim loTempResult As GSI00100Common.GSI00100DTOnon

        Try
            Dim loResultMessage As System.ServiceModel.Channels.Message
            Dim loStream As IEnumerable(Of Byte())

            ' Standalone mode: sends all eight filter values as streaming context entries, then
            ' calls GetAuditHistory.
            If Not _glFromOtherForm Then
                Dim loParam As GSI00100StreamingServiceRef.ParameterDTO
                loParam = poEntity
                R_Utility.R_SetStreamingContext("CCOMPANY_ID", loParam.CCOMPANY_ID)
                R_Utility.R_SetStreamingContext("CGROUP_LIST", loParam.CGROUP_LIST)
                R_Utility.R_SetStreamingContext("CFIELD_LIST", loParam.CFIELD_LIST)
                R_Utility.R_SetStreamingContext("CDATE_FROM", loParam.CDATE_FROM)
                R_Utility.R_SetStreamingContext("CDATE_TO", loParam.CDATE_TO)
                R_Utility.R_SetStreamingContext("CUSER_LIST", loParam.CUSER_LIST)
                R_Utility.R_SetStreamingContext("CACTION_LIST", loParam.CACTION_LIST)
                R_Utility.R_SetStreamingContext("CPROGRAM_LIST", loParam.CPROGRAM_LIST)

                loResultMessage = loClient.GetAuditHistory()
            Else
                ' Parameter mode: sends the company, table, filter mode and primary-key filter,
                ' then calls GetAuditHistoryByPK instead.
                Dim loParam As GSI00100StreamingServiceRef.ParameterDTO
                loParam = poEntity
                R_Utility.R_SetStreamingContext("CCOMPANY_ID", loParam.CCOMPANY_ID)
                R_Utility.R_SetStreamingContext("CTABLE_ID", loParam.CTABLE_ID)
                R_Utility.R_SetStreamingContext("CFILTER_MODE", loParam.CFILTER_MODE)
                R_Utility.R_SetStreamingContext("CPK_FILTER", loParam.CPK_FILTER)
                loResultMessage = loClient.GetAuditHistoryByPK()
            End If

            ' The reply is read as a sequence of byte arrays, and R_CombineData reassembles them
            ' into GSI00100DTOnon records.
            loStream = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
            loTempList = R_Utility.R_CombineData(Of GSI00100Common.GSI00100DTOnon)(loStream)
            ' Each record is copied field by field into a new list, and the copy stops at the
            ' first Nothing record. A field added to GSI00100DTOnon reaches the grid only if it is
            ' copied here too.
            For Each loTempResult In loTempList
                If (loTempResult IsNot Nothing) Then
                    loTempListStream.Add(New GSI00100Common.GSI00100DTOnon With {
                                         .CRECID = loTempResult.CRECID,
                                         .CCOMPANY_ID = loTempResult.CCOMPANY_ID,
                                         .CTABLE_ID = loTempResult.CTABLE_ID,
                                         .CTABLE_NAME = loTempResult.CTABLE_NAME,
                                         .CPROGRAM_ID = loTempResult.CPROGRAM_ID,
                                         .CUSER_ID = loTempResult.CUSER_ID,
                                         .CUSER_NAME = loTempResult.CUSER_NAME,
                                         .CACTION_FLAG = loTempResult.CACTION_FLAG,
                                         .CINFO_VALUE = loTempResult.CINFO_VALUE,
                                         .DAUDIT_DATE = loTempResult.DAUDIT_DATE,
                                         .CFIELD_ID = loTempResult.CFIELD_ID,
                                         .CFIELD_NAME = loTempResult.CFIELD_NAME,
                                         .COLD_VALUE = loTempResult.COLD_VALUE,
                                         .CNEW_VALUE = loTempResult.CNEW_VALUE})
                Else
                    Exit For
                End If
            Next
            ' Assigned only on success; on an exception the result is left untouched, and the
            ' error is raised on the next line for the grid to handle.
            poListEntityResult = loTempListStream
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region
#Region "CheckBox"
    ''' <summary>
    ''' Dispatches on the sender's Name string, so renaming a checkbox silently detaches it from its
    ''' combo or pickers. Checked or unchecked, combo selections are cleared, so a filter never
    ''' carries stale choices into btnView.
    ''' </summary>
    Private Sub checkBox_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs)
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbByField" Then
                cmbByField.Enabled = True
                cmbByField.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbUser" Then
                cmbUser.Enabled = True
                cmbUser.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbAction" Then
                cmbAction.Enabled = True
                cmbAction.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbProgram" Then
                cmbProgram.Enabled = True
                cmbProgram.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbDate" Then
                dtpFrom.Enabled = True
                dtpTo.Enabled = True
                ' Turning the date filter on starts both ends at the current moment, which btnView
                ' formats to today's date for both the from and to values.
                dtpFrom.Value = Date.Now
                dtpTo.Value = Date.Now
            End If

        Else
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbByField" Then
                cmbByField.Enabled = False
                cmbByField.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbUser" Then
                cmbUser.Enabled = False
                cmbUser.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbAction" Then
                cmbAction.Enabled = False
                cmbAction.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbProgram" Then
                cmbProgram.Enabled = False
                cmbProgram.CheckedItems.Clear()
            End If
            If DirectCast(sender, R_FrontEnd.R_RadCheckBox).Name = "cbDate" Then
                dtpFrom.Enabled = False
                dtpTo.Enabled = False
                ' Nothing here is what lets btnView send Nothing for both date values when the
                ' date filter is off.
                dtpFrom.Value = Nothing
                dtpTo.Value = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called once during standalone init. cmbGroup has no checkbox and is not touched here, so it
    ''' stays usable and is always read by btnView.
    ''' </summary>
    Private Sub _DisableControl()
        cmbByField.Enabled = False
        cmbUser.Enabled = False
        cmbAction.Enabled = False
        cmbProgram.Enabled = False
        dtpFrom.Enabled = False
        dtpTo.Enabled = False
        dtpFrom.Value = Nothing
        dtpTo.Value = Nothing
    End Sub
#End Region
End Class
