' Handles saving for a form driven by the conductor conGSM01000, and fills the form's combo boxes.
' On save, R_Saving copies form state onto the entity, R_ServiceSave sends that entity to the
' service, and R_ConvertToGridEntity turns the entity into the smaller row type the grid shows.
' Some combo lists are fixed and built in memory. The property and delimiter lists come from the
' streaming service, and the streaming context must be set before each call. Every service method
' gathers failures into an R_Exception, closes or aborts the channel, and only then rethrows.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports GSM01000Common
Imports GSM01000Front.GSM01000ServiceRef
Imports GSM01000Front.GSM01000StreamingServiceRef
Imports R_Common
Imports R_FrontEnd

Partial Public Class GSM01000
    Inherits R_FrontEnd.R_FormBase


    ''' <summary>
    ''' Runs before the service save and writes the form's current choices onto the entity the
    ''' conductor passed in, so R_ServiceSave sends these values. Any failure is collected and
    ''' rethrown as an R_Exception.
    ''' </summary>
    Private Sub conGSM01000_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles conGSM01000.R_Saving
        Dim lo_Exc As R_Exception = New R_Exception
        Try
            Dim lo_Ent As GSM01000ServiceRef.GSM01000DTO = CType(poEntity, GSM01000ServiceRef.GSM01000DTO)
            lo_Ent._lIncrementFlag = Me.cbIncremental.Checked
            lo_Ent._lFlagChangeApproval = Me.lFlagChangeApproval
            lo_Ent._lFlagChangeNumbering = lFlagChangeNumbering

            ' SelectedValue must convert to Boolean. CBool turns Nothing into False, so an
            ' unselected combo saves as False.
            lo_Ent._lDeptMode = CBool(Me.cmbByDept.SelectedValue)

            lo_Ent._cPeriodMode = CStr(Me.cmbPeriodMode.SelectedValue)

            ' Each of the four spinners holds a position from 1 to 4. _cSequenceNN gets the code
            ' of the spinner that holds position NN. For example, with spinSeq1=2, spinSeq2=1,
            ' spinSeq3=4 and spinSeq4=3, the codes are 01→"02", 02→"01", 03→"04" and 04→"03". IIf
            ' evaluates every branch. When no spinner holds the position, the innermost 0 goes
            ' through CStr and gives "0".
            lo_Ent._cSequence01 = CStr(IIf(Me.spinSeq1.Value = 1, "01", IIf(spinSeq2.Value = 1, "02", IIf(Me.spinSeq3.Value = 1, "03", IIf(Me.spinSeq4.Value = 1, "04", 0)))))
            lo_Ent._cSequence02 = CStr(IIf(Me.spinSeq1.Value = 2, "01", IIf(spinSeq2.Value = 2, "02", IIf(Me.spinSeq3.Value = 2, "03", IIf(Me.spinSeq4.Value = 2, "04", 0)))))
            lo_Ent._cSequence03 = CStr(IIf(Me.spinSeq1.Value = 3, "01", IIf(spinSeq2.Value = 3, "02", IIf(Me.spinSeq3.Value = 3, "03", IIf(Me.spinSeq4.Value = 3, "04", 0)))))
            lo_Ent._cSequence04 = CStr(IIf(Me.spinSeq1.Value = 4, "01", IIf(spinSeq2.Value = 4, "02", IIf(Me.spinSeq3.Value = 4, "03", IIf(Me.spinSeq4.Value = 4, "04", 0)))))

            ' These If blocks compute the same mapping again. When no spinner matches, they leave
            ' the value from the IIf lines above unchanged, so an unmatched position still saves
            ' as "0".
            If Me.spinSeq1.Value = 1 Then
                lo_Ent._cSequence01 = "01"
            ElseIf Me.spinSeq2.Value = 1 Then
                lo_Ent._cSequence01 = "02"
            ElseIf Me.spinSeq3.Value = 1 Then
                lo_Ent._cSequence01 = "03"
            ElseIf Me.spinSeq4.Value = 1 Then
                lo_Ent._cSequence01 = "04"
            End If

            If Me.spinSeq1.Value = 2 Then
                lo_Ent._cSequence02 = "01"
            ElseIf Me.spinSeq2.Value = 2 Then
                lo_Ent._cSequence02 = "02"
            ElseIf Me.spinSeq3.Value = 2 Then
                lo_Ent._cSequence02 = "03"
            ElseIf Me.spinSeq4.Value = 2 Then
                lo_Ent._cSequence02 = "04"
            End If

            If Me.spinSeq1.Value = 3 Then
                lo_Ent._cSequence03 = "01"
            ElseIf Me.spinSeq2.Value = 3 Then
                lo_Ent._cSequence03 = "02"
            ElseIf Me.spinSeq3.Value = 3 Then
                lo_Ent._cSequence03 = "03"
            ElseIf Me.spinSeq4.Value = 3 Then
                lo_Ent._cSequence03 = "04"
            End If

            If Me.spinSeq1.Value = 4 Then
                lo_Ent._cSequence04 = "01"
            ElseIf Me.spinSeq2.Value = 4 Then
                lo_Ent._cSequence04 = "02"
            ElseIf Me.spinSeq3.Value = 4 Then
                lo_Ent._cSequence04 = "03"
            ElseIf Me.spinSeq4.Value = 4 Then
                lo_Ent._cSequence04 = "04"
            End If

            ' The audit user and time are stamped on the client, using the local clock at save
            ' time.
            lo_Ent._cUpdateBy = R_FrontEnd.R_GlobalVar.UserId
            lo_Ent._dUpdateDate = DateTime.Now
            lo_Ent._cCompanyId = lcCompId
            lo_Ent._CPROPERTY_ID = CStr(Me.cmbProperty.SelectedValue)
            ' Only the local variable is cleared. The entity itself stays with the conductor.
            lo_Ent = Nothing
        Catch ex As Exception
            lo_Exc.Add(ex)
        End Try
        If lo_Exc.Haserror Then
            lo_Exc.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Sends the prepared entity and the save mode to Svc_R_Save, and passes the service's returned
    ''' entity back to the conductor through poEntityResult.
    ''' </summary>
    Private Sub conGSM01000_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conGSM01000.R_ServiceSave
        Dim lo_Service As GSM01000ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000Service, GSM01000ServiceClient)(R_FrontEnd.e_ServiceClientType.Default, cServiceName)
        Dim lo_Exc As R_Exception = New R_Exception

        Try

            poEntityResult = lo_Service.Svc_R_Save(CType(poEntity, GSM01000ServiceRef.GSM01000DTO), peMode)

            lo_Service.Close()

        Catch ex As FaultException(Of R_ServiceExceptions)

            ' A typed fault carries the server's own exception list, which is copied as is. Any
            ' other fault or error is added as a single entry.
            lo_Exc.ErrorList.AddRange(ex.Detail.Exceptions)

        Catch ex As FaultException

            lo_Exc.Add(ex)

        Catch ex As Exception

            lo_Exc.Add(ex)

        Finally

            ' The channel is closed here, or aborted if faulted, whether or not the call succeeded.
            ' The Close inside the Try covers only the success path.
            If lo_Service IsNot Nothing Then
                If lo_Service.State = ServiceModel.CommunicationState.Faulted Then
                    lo_Service.Abort()
                ElseIf lo_Service.State <> ServiceModel.CommunicationState.Closed Then
                    lo_Service.Close()
                End If
                lo_Service = Nothing
            End If
        End Try
        ' Errors are raised only after the Finally block has released the channel, so a failed
        ' save does not leave the client open.
        If lo_Exc.Haserror Then
            lo_Exc.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' The grid row type holds only the transaction code, transaction name and module name. No
    ''' other entity fields reach the grid.
    ''' </summary>
    Private Sub conGSM01000_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conGSM01000.R_ConvertToGridEntity
        Dim loTransProfileDto As New GSM01000StreamingServiceRef.GSM01000TransProfileDTO
        Dim lo As GSM01000ServiceRef.GSM01000DTO = CType(poEntity, GSM01000ServiceRef.GSM01000DTO)
        loTransProfileDto._cTransactionCode = lo._cTransactionCode
        loTransProfileDto._cTransactionName = lo._cTransactionName
        loTransProfileDto._cModuleName = lo._cModuleName

        lo = Nothing

        poGridEntity = loTransProfileDto
    End Sub

    ''' <summary>
    ''' Loads the property list from the streaming service and binds it to bsCmbProperty.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim loComboPropertyService As GSM01000StreamingServiceClient = _
            R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000StreamingService, _
                                                      GSM01000StreamingServiceClient) _
                                                     (R_FrontEnd.e_ServiceClientType.Streaming, _
                                                      cServiceNameStream)
        Dim loRtn As Message

        Dim lo_Exc As New R_Exception
        Dim loDto As GSM01000CommonDTO
        Dim loDtoTemp As List(Of GSM01000CommonDTO) = New List(Of GSM01000CommonDTO)

        Dim loDtoResult As IEnumerable(Of Byte())
        Dim loStreamCtx As Dictionary(Of String, Object) = New Dictionary(Of String, Object)

        Try
            ' The company and user IDs travel in the streaming context rather than as call
            ' parameters. They must be set before the call below, or the service will not receive
            ' them.
            loStreamCtx.Add("CCOMPANY_ID", R_FrontEnd.R_GlobalVar.CompId)
            loStreamCtx.Add("CUSER_ID", R_FrontEnd.R_GlobalVar.UserId)
            R_Utility.R_SetStreamingContext(loStreamCtx)
            loRtn = loComboPropertyService.getComboPropertyList
            ' The reply arrives as a sequence of byte chunks. R_CombineData turns those chunks
            ' back into a list of DTOs.
            loDtoResult = R_StreamUtility(Of Byte()).ReadFromMessage(loRtn)

            loDtoTemp = R_Utility.R_CombineData(Of GSM01000CommonDTO)(loDtoResult)
            Dim tempDto As New List(Of GSM01000CommonDTO)
            ' Items are copied only until the first Nothing, and everything after it is dropped.
            ' For example, [A, B, Nothing, C] binds as [A, B].
            For Each loDto In loDtoTemp
                If Not loDto Is Nothing Then
                    tempDto.Add(loDto)
                Else
                    Exit For
                End If
            Next
            bsCmbProperty.DataSource = tempDto

        Catch ex As Exception
            lo_Exc.Add(ex)
        Finally
            ' The same cleanup as in R_ServiceSave: abort a faulted channel, and close one that is
            ' still open.
            If loComboPropertyService IsNot Nothing Then
                If loComboPropertyService.State = ServiceModel.CommunicationState.Faulted Then
                    loComboPropertyService.Abort()
                ElseIf loComboPropertyService.State <> ServiceModel.CommunicationState.Closed Then
                    loComboPropertyService.Close()
                End If
                loComboPropertyService = Nothing
            End If
        End Try
        If lo_Exc.Haserror Then
            lo_Exc.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Both entries use the Boolean _lCode, which is the value R_Saving reads through CBool for the
    ''' department mode.
    ''' </summary>
    Private Function getCmbDeptMode() As List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        Dim loResult As New List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._lCode = True, ._cDesc = "Each Department"})
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._lCode = False, ._cDesc = "All Department"})

        Return loResult
    End Function
    ''' <summary>
    ''' Uses string codes: "1" for periodic and "0" for yearly. R_Saving stores the selected code as
    ''' _cPeriodMode.
    ''' </summary>
    Private Function getCmbPeriodMode() As List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        Dim loResult As New List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._cCode = "1", ._cDesc = "Periodically"})
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._cCode = "0", ._cDesc = "Yearly"})

        Return loResult
    End Function

    ''' <summary>
    ''' Offers three approval modes with string codes "1" to "3".
    ''' </summary>
    Private Function getCmbApprovalMode() As List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        Dim loResult As New List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._cCode = "1", ._cDesc = "Hierarchy"})
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._cCode = "2", ._cDesc = "Flat And"})
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._cCode = "3", ._cDesc = "Flat Or"})

        Return loResult
    End Function

    ''' <summary>
    ''' Has the same two entries and Boolean codes as getCmbDeptMode.
    ''' </summary>
    Private Function getCmbApprovalDept() As List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        Dim loResult As New List(Of GSM01000ServiceRef.GSM01000CmbDTO)
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._lCode = True, ._cDesc = "Each Department"})
        loResult.Add(New GSM01000ServiceRef.GSM01000CmbDTO With {._lCode = False, ._cDesc = "All Department"})

        Return loResult
    End Function

    ''' <summary>
    ''' Fetches the delimiter list through the streaming service and binds it to five delimiter
    ''' combos, each starting on its first item.
    ''' </summary>
    Private Function getBsDelimiter() As Object
        Dim loResult As Object = Nothing
        Dim loDelimeterService As GSM01000StreamingServiceClient = _
              R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000StreamingService, _
                                                        GSM01000StreamingServiceClient) _
                                                       (R_FrontEnd.e_ServiceClientType.Streaming, _
                                                        cServiceNameStream)
        Dim loRtn As Message
        Dim lo_Exc As R_Exception
        Dim loDto As GSM01000CommonDTO
        Dim loDtoTemp As List(Of GSM01000CommonDTO)
        Dim loDtoResult As List(Of GSM01000CommonDTO)

        lo_Exc = New R_Exception
        loDtoResult = New List(Of GSM01000CommonDTO)
        loDtoTemp = New List(Of GSM01000CommonDTO)

        Dim loDTOTemp4StreamResult As IEnumerable(Of Byte())

        Try
            ' Only the UI language's two-letter ISO code is put in the streaming context, and it
            ' must be set before the request.
            R_Utility.R_SetStreamingContext("cLanguageId", R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName)

            loRtn = loDelimeterService.getComboDelimeterList

            loDTOTemp4StreamResult = R_StreamUtility(Of Byte()).ReadFromMessage(loRtn)

            loDtoResult = R_Utility.R_CombineData(Of GSM01000CommonDTO)(loDTOTemp4StreamResult)

            ' Stops at the first Nothing item, as in GetCmbProperty.
            For Each loDto In loDtoResult
                If Not loDto Is Nothing Then
                    loDtoTemp.Add(loDto)
                Else
                    Exit For
                End If
            Next

            ' All five binding sources share one list instance, so the five combos offer the same
            ' items. Each binding source tracks its own position. If the list is empty, setting
            ' SelectedIndex to 0 throws. That error is caught below and rethrown after the channel
            ' is released.
            Me.bsCmbDelDept.DataSource = loDtoTemp
            Me.cmbDelDept.SelectedIndex = 0

            Me.bsCmbDelTransCode.DataSource = loDtoTemp
            Me.cmbDelTransCode.SelectedIndex = 0


            Me.bsCmbDelPeriod.DataSource = loDtoTemp
            Me.cmbDelPeriod.SelectedIndex = 0

            Me.bsCmbDelLength.DataSource = loDtoTemp
            Me.cmbDelLength.SelectedIndex = 0

            Me.bsCmbDelPrefix.DataSource = loDtoTemp
            Me.cmbDelPrefix.SelectedIndex = 0

        Catch ex As Exception
            lo_Exc.Add(ex)
        Finally
            ' The channel is aborted if faulted or closed if still open, before any collected
            ' error is rethrown.
            If loDelimeterService IsNot Nothing Then
                If loDelimeterService.State = ServiceModel.CommunicationState.Faulted Then
                    loDelimeterService.Abort()
                ElseIf loDelimeterService.State <> ServiceModel.CommunicationState.Closed Then
                    loDelimeterService.Close()
                End If
                loDelimeterService = Nothing
            End If
        End Try
        If lo_Exc.Haserror Then
            lo_Exc.ThrowExceptionIfErrors()
        End If
        Return loResult
    End Function

End Class
