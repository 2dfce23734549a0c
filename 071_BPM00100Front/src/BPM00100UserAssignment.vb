' Lets the user manage which users are assigned to one property, and over what period, in an
' editable grid. The init handler takes the parent record into goPar, fills the user dropdown for
' that property, and caches the full user list in goUserCombo, before it refreshes the grid. The
' list, single-record, save and delete handlers all stamp or filter by goPar._CPROPERTY_ID and
' turn the service's string dates into nullable dates for display. User names are looked up in the
' goUserCombo cache. Save sends the dates back as strings. Lock and unlock share one composite key
' so that an unlock releases the matching lock.
Imports R_FrontEnd
Imports BPM00100Common
Imports System.ServiceModel
Imports R_Common
Imports System.ComponentModel
Imports BPM00100Front.BPM00100StreamingServiceRef
Imports Telerik.WinControls.Data
Imports SELLAREL_LookUp
Imports Telerik.WinControls.UI
Imports System.ServiceModel.Channels

Public Class BPM00100UserAssignment
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Relative address of the desktop service that handles single-record get, save and delete.
    ''' </summary>
    Const cService As String = "BPM00100Service/BPM00100UAService.svc"
    ''' <summary>
    ''' Relative address of the streaming service that returns the dropdown users, the full user
    ''' list and the grid rows.
    ''' </summary>
    Const cServiceStreaming As String = "BPM00100Service/BPM00100StreamingService.svc"
    ''' <summary>
    ''' These three fields are read from the global session values when the form is built; later
    ''' changes to the globals do not reach them.
    ''' </summary>
    Dim gcCompanyId As String = R_FrontEnd.R_GlobalVar.CompId
    Dim gcUserId As String = R_FrontEnd.R_GlobalVar.UserId
    Dim gcLanguageId As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    Dim glAfterInit As Boolean = False
    ''' <summary>
    ''' Parent record passed in from the master form. Every service handler reads its _CPROPERTY_ID,
    ''' so it must be set before the grid loads. If the init parameter is Nothing, it stays Nothing
    ''' and those handlers fail; their errors are collected and rethrown.
    ''' </summary>
    Dim goPar As BPM00100UAServiceRef.BPM00101DTO
    ''' <summary>
    ''' Cache of every user, searched by trimmed CCODE to turn a CUSER_ID into a CNAME when records
    ''' are read.
    ''' </summary>
    Dim goUserCombo As List(Of BPM00100StreamDTO)

    ''' <summary>
    ''' The order matters here: goPar first, because the dropdown query reads its property id; then
    ''' the user cache, because the grid's list and record handlers look names up in it; and only
    ''' then the grid refresh.
    ''' </summary>
    Private Sub BPM00100UserAssignment_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcErrorNo As String
        Dim loEx As New R_Exception
        Try
            If poParameter IsNot Nothing Then
                goPar = CType(poParameter, BPM00100UAServiceRef.BPM00101DTO)
                txtCompanyProp.Text = goPar._CPROPERTY_NAME

                ' The argument is not used; the property id travels through goPar instead.
                getUserComboboxList(New Object)

                goUserCombo = GetAllUserforLinQ()

            End If

            ' Runs even when no parameter came in, in which case the grid gets Nothing as its
            ' parameter.
            gv.R_RefreshGrid(goPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Any failure from the steps above is gathered in loEx and raised once here, so a dropdown
        ' error stops the form before the rest is reported.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes or releases a record lock on BPM_PROPERTY_USER for the row being edited and reports
    ''' the outcome through plSuccessLockUnlock.
    ''' </summary>
    Private Sub BPM00100UserAssignment_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loResult As New R_LockingResult
        Dim loEx As New R_Exception
        Dim loLockPar As R_LockPar
        Dim loUnlockPar As R_UnlockPar

        Dim loParam As BPM00100UAServiceRef.BPM00101DTO

        ' The cast sits outside the Try, so an entity of another type throws directly instead of
        ' being collected in loEx.
        loParam = CType(poEntity, BPM00100UAServiceRef.BPM00101DTO)

        Try
            If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then
                loLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                loLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim()
                loLockPar.Program_Id = "BPM00100"
                loLockPar.Table_Name = "BPM_PROPERTY_USER"
                ' The key joins the four fields with no separator. For example, user "U1",
                ' property "P1", company "C1" and language "EN" give "U1P1C1EN". The unlock branch
                ' builds the same string, so both calls address the same lock.
                loLockPar.Key_Value = loParam._CUSER_ID + loParam._CPROPERTY_ID + loParam._CCOMPANY_ID + loParam._CLANG_ID
                loResult = R_LockingClient.R_Lock(loLockPar)
            ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.Unlock Then
                loUnlockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                loUnlockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim()
                loUnlockPar.Program_Id = "BPM00100"
                loUnlockPar.Table_Name = "BPM_PROPERTY_USER"
                loUnlockPar.Key_Value = loParam._CUSER_ID + loParam._CPROPERTY_ID + loParam._CCOMPANY_ID + loParam._CLANG_ID
                loResult = R_LockingClient.R_Unlock(loUnlockPar)
            End If

            ' If peLockUnlock is neither Lock nor Unlock, loResult is still the freshly created
            ' R_LockingResult, and its IsSuccess value is what gets reported.
            plSuccessLockUnlock = loResult.IsSuccess
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        ' Errors reported in the locking result are thrown here too; plSuccessLockUnlock tells
        ' the grid whether the lock or unlock took effect.
        If loResult.Exception IsNot Nothing Then
            loResult.Exception.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Looks up a message text by key in the front-end resource assembly, with an empty string as
    ''' the fallback argument.
    ''' </summary>
    Private Function getResources(poParam As String) As String
        Return R_Utility.R_GetMessage(GetType(BPM00100FrontResources.Resources_Dummy_Class), poParam, Nothing, "")
    End Function

    ''' <summary>
    ''' Returns an error object for a resource key; the validation handler adds these to
    ''' R_Exception, as with "PS016".
    ''' </summary>
    Private Function getError(poParam As String) As Object
        Return R_Utility.R_GetError(GetType(BPM00100FrontResources.Resources_Dummy_Class), poParam, Nothing, "")
    End Function

    ''' <summary>
    ''' Fills the user dropdown binding source with the users returned for the current property.
    ''' </summary>
    Private Sub getUserComboboxList(poParam As Object)
        Dim lcErrorCode As String
        Dim lcErrorMessage As String
        Dim loEx As Exception
        Dim lcResources As String
        Dim loRtn As String
        Dim lcParam As New Dictionary(Of String, Object)

        Dim loClient As BPM00100StreamingServiceClient
        ' A new streaming client is created on each call and closed in the Finally block.
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00100StreamingService, _
                                                                    BPM00100StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, _
                                                                                    cServiceStreaming)

        Dim loEx1 As New R_Exception
        Dim loResponse As Message
        Dim llSuccess As Boolean
        Dim loData As List(Of BPM00100StreamDTO)
        Dim lcStream As IEnumerable(Of Byte())
        Dim lt_result As New List(Of BPM00100StreamDTO)

        Try


            ' The property id is not an argument of GetCmbUser; it goes through the streaming
            ' context under the key "CPROPERTY_ID", which must be set just before the call.
            lcParam("CPROPERTY_ID") = goPar._CPROPERTY_ID
            R_Utility.R_SetStreamingContext(lcParam)
            loResponse = loClient.GetCmbUser()

            lcStream = R_StreamUtility(Of Byte()).ReadFromMessage(loResponse)
            ' The raw byte chunks read from the message are merged into a list of DTOs.
            loData = R_Utility.R_CombineData(Of BPM00100StreamDTO)(lcStream)

            ' Items are copied only up to the first Nothing entry. For example, [A, B, Nothing, C]
            ' yields [A, B].
            For Each lo_rtn As BPM00100StreamDTO In loData

                If lo_rtn IsNot Nothing Then
                    lt_result.Add(lo_rtn)
                Else
                    Exit For
                End If

            Next
            ' gv_CellValueChanged later reads bsUserCombo.Current to fill the user name of a new
            ' row.
            bsUserCombo.DataSource = lt_result

        Catch ex As Exception
            loEx1.Add(ex)
        Finally
            ' The client is closed whether or not the call succeeded, unless it is already closed.
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx1.Haserror Then
            loEx1.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Returns the whole user list used for name lookups. No streaming context is set before
    ''' GetAllUserforLinQ is called, unlike the dropdown query.
    ''' </summary>
    Private Function GetAllUserforLinQ() As List(Of BPM00100StreamDTO)
        Dim lcErrorCode As String
        Dim lcErrorMessage As String
        Dim loEx As Exception
        Dim lcResources As String
        Dim loRtn As String
        Dim lcParam As New Dictionary(Of String, Object)

        Dim loClient As BPM00100StreamingServiceClient
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00100StreamingService, _
                                                                    BPM00100StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, _
                                                                                    cServiceStreaming)

        Dim loEx1 As New R_Exception
        Dim loResponse As Message
        Dim llSuccess As Boolean
        Dim loData As List(Of BPM00100StreamDTO)
        Dim lcStream As IEnumerable(Of Byte())
        Dim lt_result As New List(Of BPM00100StreamDTO)

        Try
            loResponse = loClient.GetAllUserforLinQ()

            lcStream = R_StreamUtility(Of Byte()).ReadFromMessage(loResponse)
            loData = R_Utility.R_CombineData(Of BPM00100StreamDTO)(lcStream)
            ' The copy stops at the first Nothing entry, the same as in getUserComboboxList.
            For Each lo_rtn As BPM00100StreamDTO In loData

                If lo_rtn IsNot Nothing Then
                    lt_result.Add(lo_rtn)
                Else
                    Exit For
                End If

            Next

        Catch ex As Exception
            loEx1.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        ' On failure the exception is raised here, so no partial list is returned.
        If loEx1.Haserror Then
            loEx1.ThrowExceptionIfErrors()
        End If
        Return lt_result
    End Function

    ''' <summary>
    ''' Acts only while a new row is being added. It keeps the user name and the date cells in step
    ''' with the user and time-limit cells.
    ''' </summary>
    Private Sub gv_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles gv.CellValueChanged
        Dim loEx As New R_Exception

        Try
            If gv.CurrentRow IsNot Nothing Then
                If gv.R_GridMode = R_eGridMode.Add Then
                    Select Case gv.CurrentColumn.Name
                        Case "_CUSER_ID"
                            If Not String.IsNullOrWhiteSpace(CType(gv.CurrentRow.Cells("_cUser_Id").Value, String)) Then
                                ' The name comes from the dropdown's current item, not from a
                                ' search by the entered id. It therefore depends on the bound
                                ' dropdown having moved to the chosen user.
                                gv.CurrentRow.Cells("_cUser_Name").Value = CType(bsUserCombo.Current, BPM00100StreamDTO).CNAME
                            Else
                                gv.CurrentRow.Cells("_cUser_Name").Value = ""
                            End If

                        ' Date cells can be edited only while the time-limit flag is on. Turning
                        ' the flag off also empties them, so no stale dates stay on the row.
                        Case "_LTIME_LIMITATION"
                            If (gv.CurrentRow.Cells("_LTIME_LIMITATION").Value = True) Then
                                gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = False
                                gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = False
                            Else
                                gv.CurrentRow.Cells("_DSTART_DATE").Value = Nothing
                                gv.CurrentRow.Cells("_DEND_DATE").Value = Nothing
                                gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = True
                                gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = True
                            End If

                    End Select

                    ' sender is late-bound here. The same flag logic runs again when the changed
                    ' cell's field is _LTIME_LIMITATION, even if the grid's current column has
                    ' another name.
                    If sender.columnInfo.fieldName = "_LTIME_LIMITATION" Then
                        If (gv.CurrentRow.Cells("_LTIME_LIMITATION").Value = True) Then
                            gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = False
                            gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = False
                        Else
                            gv.CurrentRow.Cells("_DSTART_DATE").Value = Nothing
                            gv.CurrentRow.Cells("_DEND_DATE").Value = Nothing
                            gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = True
                            gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub gv_R_AfterAdd(poGridCellCollection As GridViewCellInfoCollection) Handles gv.R_AfterAdd
        ' A new row starts with the time limit off, so its date cells begin read-only and empty.
        poGridCellCollection.Item("_LTIME_LIMITATION").Value = False
    End Sub

    Private Sub gv_R_BeforeAdd(ByRef plAllowAdd As Boolean) Handles gv.R_BeforeAdd
        ' Blanks the user id and name on the current row before the add goes ahead.
        gv.CurrentRow.Cells("_cUser_Id").Value = ""
        gv.CurrentRow.Cells("_cUser_Name").Value = ""
    End Sub

    ''' <summary>
    ''' poCurrentColumn is not checked; the checked state alone decides whether the start and end
    ''' date cells are editable or cleared.
    ''' </summary>
    Private Sub gv_R_CheckBoxValueChanged(plCheckState As Boolean, poCurrentColumn As Object) Handles gv.R_CheckBoxValueChanged
        If plCheckState = True Then
            gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = False
            gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = False
        Else
            gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = True
            gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = True

            gv.CurrentRow.Cells("_DSTART_DATE").Value = Nothing
            gv.CurrentRow.Cells("_DEND_DATE").Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Adjusts a row when it is shown in add or edit mode.
    ''' </summary>
    Private Sub gv_R_Display(poEntity As Object, _
                             poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, _
                             peGridMode As R_FrontEnd.R_eGridMode) Handles gv.R_Display
        Dim loData As BPM00100UAServiceRef.BPM00101DTO

        loData = CType(poEntity, BPM00100UAServiceRef.BPM00101DTO)

        If peGridMode = R_eGridMode.Add Then

            ' In add mode the flag is read from the binding source's current item rather than from
            ' poEntity.
            If CType(bsUserAssignment.Current, BPM00100UAServiceRef.BPM00101DTO)._LTIME_LIMITATION = True Then
                gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = False
                gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = False
            Else
                gv.CurrentRow.Cells("_DSTART_DATE").ReadOnly = True
                gv.CurrentRow.Cells("_DEND_DATE").ReadOnly = True

                gv.CurrentRow.Cells("_DSTART_DATE").Value = Nothing
                gv.CurrentRow.Cells("_DEND_DATE").Value = Nothing
            End If

        ElseIf peGridMode = R_eGridMode.Edit Then
            ' In edit mode a blank string date clears the matching nullable date, so an empty
            ' period shows as empty cells.
            If loData IsNot Nothing Then
                If String.IsNullOrWhiteSpace(loData._CSTART_DATE) Then
                    loData._DSTART_DATE = Nothing
                End If

                If String.IsNullOrWhiteSpace(loData._CEND_DATE) Then
                    loData._DEND_DATE = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares the row before it is sent: dates are turned into strings, and the property and
    ''' company keys are filled in.
    ''' </summary>
    Private Sub gv_R_Saving(ByRef poEntity As Object, _
                            poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, _
                            peGridMode As R_FrontEnd.R_eGridMode) Handles gv.R_Saving
        Dim loEx As New R_Exception
        Dim loData As BPM00100UAServiceRef.BPM00101DTO

        loData = CType(poEntity, BPM00100UAServiceRef.BPM00101DTO)

        Try
            With loData
                ' Without a time limit both date strings are sent empty, whatever the date cells
                ' hold.
                If ._LTIME_LIMITATION Then
                    ._CSTART_DATE = setStringFromDateTime(._DSTART_DATE)
                    ._CEND_DATE = setStringFromDateTime(._DEND_DATE)
                Else
                    ._CSTART_DATE = ""
                    ._CEND_DATE = ""
                End If
                ' The property id always comes from the parent record, not from the grid row.
                ._CPROPERTY_ID = goPar._CPROPERTY_ID
                ._CLANG_ID = gcUserId
                ._CCOMPANY_ID = gcCompanyId
            End With

        Catch ex As FaultException(Of R_ServiceExceptions)
            ' Service faults carrying an R_ServiceExceptions detail add their own error list, so
            ' each server-side error is reported separately.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Deletes the row through the desktop service, keyed together with the parent's property id.
    ''' </summary>
    Private Sub gv_R_ServiceDelete(poEntity As Object) Handles gv.R_ServiceDelete
        Dim loEx As New R_Exception
        Dim loDelete As BPM00100UAServiceRef.BPM00101DTO
        Dim loClient As BPM00100UAServiceRef.BPM00100UAServiceClient = _
            R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100UAServiceRef.IBPM00100UAService, _
                                                      BPM00100UAServiceRef.BPM00100UAServiceClient) _
                                                        (e_ServiceClientType.DesktopServiceClient, _
                                                         cService)
        ' The cast sits outside the Try, so a wrong entity type is not collected in loEx.
        loDelete = CType(poEntity, BPM00100UAServiceRef.BPM00101DTO)

        Try
            ' The property id is stamped on before the call; the grid row does not supply it.
            loDelete._CPROPERTY_ID = goPar._CPROPERTY_ID
            loClient.Svc_R_Delete(loDelete)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Loads the grid rows for the parent property from the streaming service and maps each one
    ''' into the grid's DTO type.
    ''' </summary>
    Private Sub gv_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gv.R_ServiceGetListRecord
        Dim lcErrorNo As String
        Dim loEx As New R_Exception
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim loData As IEnumerable(Of Byte())
        Dim loHandlerResult As New List(Of BPM00100UAServiceRef.BPM00101DTO)

        Dim loClient As BPM00100StreamingServiceClient
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00100StreamingService, _
                                                                    BPM00100StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, _
                                                                                    cServiceStreaming)
        Dim llSuccess As Boolean
        Dim loResponse As Message
        Dim lcCPRORTY_NAME As String = ""

        Try

            ' As with the dropdown, the property id reaches GetList_BPM_PROPERTY_USER only through
            ' the streaming context.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", goPar._CPROPERTY_ID)
            loResponse = loClient.GetList_BPM_PROPERTY_USER()

            loData = R_StreamUtility(Of Byte()).ReadFromMessage(loResponse)
            loResult = R_Utility.R_CombineData(Of BPM00100StreamDTO)(loData)

            ' Rows after the first Nothing entry are dropped.
            For Each LO_RTN As BPM00100StreamDTO In loResult
                If LO_RTN IsNot Nothing Then
                    If Not String.IsNullOrWhiteSpace(LO_RTN.CUSER_ID) Then
                        ' CCODE is trimmed before the comparison but CUSER_ID is not. For example,
                        ' a cached code "U01  " matches CUSER_ID "U01". FirstOrDefault gives
                        ' Nothing when no user matches.
                        Dim lcPropertyName As IEnumerable(Of String) = (From D In goUserCombo
                                                                                 Where D.CCODE.Trim = LO_RTN.CUSER_ID
                                                                                 Select D.CNAME)

                        lcCPRORTY_NAME = lcPropertyName.FirstOrDefault
                    End If

                    ' Both the string dates and the parsed nullable dates are kept on the row. A
                    ' blank string leaves the nullable date as Nothing.
                    loHandlerResult.Add(New BPM00100UAServiceRef.BPM00101DTO With _
                                            {._CUSER_ID = LO_RTN.CUSER_ID,
                                             ._cUser_Name = lcCPRORTY_NAME,
                                             ._LTIME_LIMITATION = LO_RTN.LTIME_LIMITATION,
                                             ._CSTART_DATE = LO_RTN.CSTART_DATE,
                                             ._CEND_DATE = LO_RTN.CEND_DATE,
                                             ._DSTART_DATE = CType(IIf(Not String.IsNullOrWhiteSpace(LO_RTN.CSTART_DATE), setDateTimeFromString(LO_RTN.CSTART_DATE), Nothing), Date?),
                                             ._DEND_DATE = CType(IIf(Not String.IsNullOrWhiteSpace(LO_RTN.CEND_DATE), setDateTimeFromString(LO_RTN.CEND_DATE), Nothing), Date?)
                                            })
                Else
                    Exit For
                End If
            Next

            poListEntityResult = loHandlerResult
            ' The client is closed here on success; the Finally block then finds it closed and
            ' skips a second Close.
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Loads one row through the desktop service and adds the parsed dates and the user name that
    ''' the grid shows.
    ''' </summary>
    Private Sub gv_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gv.R_ServiceGetRecord
        Dim loEx As New R_Exception
        Dim loResult As BPM00100UAServiceRef.BPM00101DTO
        Dim loData As BPM00100UAServiceRef.BPM00101DTO
        Dim loClient As BPM00100UAServiceRef.BPM00100UAServiceClient = _
            R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100UAServiceRef.IBPM00100UAService, _
                                                      BPM00100UAServiceRef.BPM00100UAServiceClient) _
                                                        (e_ServiceClientType.DesktopServiceClient, _
                                                         cService)
        loResult = New BPM00100UAServiceRef.BPM00101DTO
        loData = CType(poEntity, BPM00100UAServiceRef.BPM00101DTO)

        Try
            ' The row is queried together with the parent's property id, which the grid entity
            ' does not carry.
            loData._CPROPERTY_ID = goPar._CPROPERTY_ID
            loResult = loClient.Svc_R_GetRecord(loData)

            ' The client is closed before the result is mapped, since the rest of the work is
            ' local.
            loClient.Close()

            If loResult IsNot Nothing Then
                With loResult
                    ' Dates are parsed only when their strings are non-blank; otherwise the
                    ' nullable date is Nothing.
                    ._DSTART_DATE = CType(IIf(Not String.IsNullOrWhiteSpace(._CSTART_DATE), setDateTimeFromString(._CSTART_DATE), Nothing), Date?)
                    ._DEND_DATE = CType(IIf(Not String.IsNullOrWhiteSpace(._CEND_DATE), setDateTimeFromString(._CEND_DATE), Nothing), Date?)

                    ' The user name is filled from the cached goUserCombo list with the same
                    ' trimmed-code match used for the list rows.
                    If Not String.IsNullOrWhiteSpace(._CUSER_ID) Then
                        Dim lcPropertyName As IEnumerable(Of String) = (From D In goUserCombo
                                                                                 Where D.CCODE.Trim = ._CUSER_ID
                                                                                 Select D.CNAME)

                        ._cUser_Name = lcPropertyName.FirstOrDefault
                    End If
                End With
            End If

            poEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Sends the row and the grid mode to the service's save call. The dates travel as the string
    ''' fields set in gv_R_Saving.
    ''' </summary>
    Private Sub gv_R_ServiceSave(poEntity As Object, peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gv.R_ServiceSave
        Dim loEx As New R_Exception
        Dim loResult As BPM00100UAServiceRef.BPM00101DTO
        Dim loData As BPM00100UAServiceRef.BPM00101DTO
        Dim loClient As BPM00100UAServiceRef.BPM00100UAServiceClient = _
            R_ServiceClientWrapper.R_GetServiceClient(Of BPM00100UAServiceRef.IBPM00100UAService, _
                                                      BPM00100UAServiceRef.BPM00100UAServiceClient) _
                                                        (e_ServiceClientType.DesktopServiceClient, _
                                                         cService)
        loResult = New BPM00100UAServiceRef.BPM00101DTO
        loData = CType(poEntity, BPM00100UAServiceRef.BPM00101DTO)

        Try
            loResult = loClient.Svc_R_Save(loData, peGridMode)

            loClient.Close()

            If loResult IsNot Nothing Then
                With loResult
                    ' The returned record's nullable dates are rebuilt from its strings so that
                    ' the grid shows them again.
                    ._DSTART_DATE = CType(IIf(Not String.IsNullOrWhiteSpace(._CSTART_DATE), setDateTimeFromString(._CSTART_DATE), Nothing), Date?)
                    ._DEND_DATE = CType(IIf(Not String.IsNullOrWhiteSpace(._CEND_DATE), setDateTimeFromString(._CEND_DATE), Nothing), Date?)
                End With
            End If

            poEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Checks the date period only when the time-limit flag is on. Each problem adds its own error,
    ''' and only the first one moves focus to its cell.
    ''' </summary>
    Private Sub gv_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, _
                            peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gv.R_Validation
        Dim loEx As New R_Exception
        Dim loFocusCol As Telerik.WinControls.UI.GridViewCellInfo
        Dim loData As BPM00100UAServiceRef.BPM00101DTO
        Dim llValid As Boolean
        Try
            If poGridCellCollection("_LTIME_LIMITATION").Value = True Then
                ' A missing start date adds PS016. If the start is present, PS018 is added instead
                ' when the end date is earlier than the start.
                If String.IsNullOrWhiteSpace(poGridCellCollection("_DSTART_DATE").Value) Then
                    ' Focus is set only while no error has been recorded yet. For example, with
                    ' both dates blank, focus goes to the start cell and both PS016 and PS017 are
                    ' added.
                    If Not loEx.Haserror Then
                        Me.gv.R_SetCellFocus(poGridCellCollection("_DSTART_DATE"))
                    End If
                    loEx.Add(getError("PS016"))

                ElseIf Not String.IsNullOrWhiteSpace(poGridCellCollection("_DEND_DATE").Value) AndAlso poGridCellCollection("_DEND_DATE").Value < poGridCellCollection("_DSTART_DATE").Value Then
                    If Not loEx.Haserror Then
                        Me.gv.R_SetCellFocus(poGridCellCollection("_DSTART_DATE"))
                    End If
                    loEx.Add(getError("PS018"))
                End If

                ' A missing end date adds PS017. If the end is present, the same end-before-start
                ' comparison adds PS018 and focuses the end cell only if no earlier error took
                ' focus.
                If String.IsNullOrWhiteSpace(poGridCellCollection("_DEND_DATE").Value) Then
                    If Not loEx.Haserror Then
                        Me.gv.R_SetCellFocus(poGridCellCollection("_DEND_DATE"))
                    End If
                    loEx.Add(getError("PS017"))
                ElseIf Not String.IsNullOrWhiteSpace(poGridCellCollection("_DSTART_DATE").Value) AndAlso poGridCellCollection("_DEND_DATE").Value < poGridCellCollection("_DSTART_DATE").Value Then
                    If Not loEx.Haserror Then
                        Me.gv.R_SetCellFocus(poGridCellCollection("_DEND_DATE"))
                    End If
                    loEx.Add(getError("PS018"))
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' Any error cancels the save; the collected errors are then raised together.
            plCancel = True
        End If
        loEx.ThrowExceptionIfErrors()
    End Sub

End Class
