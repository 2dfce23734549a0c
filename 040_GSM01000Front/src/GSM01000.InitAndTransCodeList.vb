' Sets up the form's transaction-code grid and the row locking behind it. When the master
' initializes, it localizes four button titles, caches company, user and UI language, fills the
' combo sources and loads the grid grouped by module with all groups collapsed. It then asks the
' service whether numbering for the selected property has already been used in a transaction, and
' shows the generate button only if it has not. Grid rows come from a streaming call keyed by the
' selected property, and the returned byte chunks are combined and mapped into display DTOs.
Imports R_Common
Imports R_FrontEnd
Imports GSM01000Front.GSM01000StreamingServiceRef
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports GSM01000Front.GSM01000ServiceRef
Imports GSM01000FrontResources
Imports GSM01000Common
Imports Telerik.WinControls.UI
Partial Public Class GSM01000
    Inherits R_FrontEnd.R_FormBase

    Private Sub GSM01000_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception

        Try
            Me.btnNumbering.R_Title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_DetailDocumentNumbering")
            Me.btnApproval.R_Title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_UserApproval")
            Me.btnParameter.R_Title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_UserLevelParameters")
            Me.btnDeptList.R_Title = R_Utility.R_GetMessage(GetType(GSM01000FrontResources.Resources_Dummy_Class), "_DepartmentList")

            ' lcCompId and lcUserId set here are reused by the lock handler, so this init must run
            ' before any locking.
            lcCompId = R_FrontEnd.R_GlobalVar.CompId
            lcUserId = R_FrontEnd.R_GlobalVar.UserId
            lcLang = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

            ' Called before the grid refresh and the numbering check below, both of which read
            ' cmbProperty.SelectedValue.
            GetCmbProperty()
            getBsDelimiter()

            bsCmbByDept.DataSource = getCmbDeptMode()
            bsCmbPeriodMode.DataSource = getCmbPeriodMode()
            bsCmbApprovalMode.DataSource = getCmbApprovalMode()
            bsCmbByDept1.DataSource = getCmbApprovalDept()

            ' The rows themselves come from the R_ServiceGetListRecord handler in this file.
            gvTransCode.R_RefreshGrid(New GSM01000DTO)
            gvTransCode.MasterTemplate.EnableFiltering = False
            gvTransCode.TableElement.CellSpacing = -1

            gvTransCode.TableElement.TableHeaderHeight = 35
            gvTransCode.TableElement.GroupHeaderHeight = 30
            gvTransCode.TableElement.RowHeight = 25

            ' Grouping has to exist before CollapseAllGroups, otherwise there are no group rows to
            ' collapse.
            GroupBy()
            gvTransCode.MasterTemplate.CollapseAllGroups()

            Dim loClient As GSM01000ServiceClient
            loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000Service, GSM01000ServiceClient)(e_ServiceClientType.Normal, cServiceName)
            ' If this call fails, the error is collected and the button keeps its current
            ' visibility.
            btnGenerate.Visible = Not loClient.NumberingHasUsedInTransaction(cmbProperty.SelectedValue)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are only raised here, so a failure partway through the try skips every later
        ' setup step.
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' plSuccessLockUnlock simply mirrors IsSuccess. A peLockUnlock value other than lock or unlock
    ''' leaves it untouched.
    ''' </summary>
    Private Sub GSM01000_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, ByVal poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loResult As R_FrontEnd.R_LockingResult
        Dim loLockingPar As R_Common.R_LockPar
        Dim loUnlockingPar As R_Common.R_UnlockPar
        Dim loData As GSM01000DTO

        loData = CType(poEntity, GSM01000DTO)

        If peLockUnlock = R_eLockUnlock.R_Lock Then
            loLockingPar.Company_Id = lcCompId
            loLockingPar.User_Id = lcUserId
            loLockingPar.Program_Id = "GSM01000"
            loLockingPar.Table_Name = "GSM_TRANSACTION_CODE"
            ' The key is company, one space, then transaction code. For example, company "001" and
            ' code "ABC" give "001 ABC". The unlock branch builds the identical string so it
            ' releases the same lock.
            loLockingPar.Key_Value = lcCompId & " " & loData._cTransactionCode
            loResult = R_LockingClient.R_Lock(loLockingPar)

            If loResult.IsSuccess Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If
        ElseIf peLockUnlock = R_eLockUnlock.R_UnLock Then

            loUnlockingPar.Company_Id = lcCompId
            loUnlockingPar.User_Id = lcUserId
            loUnlockingPar.Program_Id = "GSM01000"
            loUnlockingPar.Table_Name = "GSM_TRANSACTION_CODE"
            loUnlockingPar.Key_Value = lcCompId & " " & loData._cTransactionCode
            loResult = R_LockingClient.R_Unlock(loUnlockingPar)

            If loResult.IsSuccess Then
                plSuccessLockUnlock = True
            Else
                plSuccessLockUnlock = False
            End If
        End If

    End Sub

    Private Sub GroupBy()
        Me.gvTransCode.GroupDescriptors.Clear()
        ' The header format pairs the group alias with the module name of each group.
        Me.gvTransCode.GroupDescriptors.Add(New GridGroupByExpression("_cModuleName as _cModuleName format ""{0}: {1}"" Group By _cModuleName"))
    End Sub

    ''' <summary>
    ''' Recursively collapses only nested group rows below the given row. The row itself and any
    ''' non-group children are left as they are.
    ''' </summary>
    Private Sub Collapse(row As GridViewGroupRowInfo)
        For Each child As GridViewRowInfo In row.ChildRows
            Dim groupChild As GridViewGroupRowInfo = TryCast(child, GridViewGroupRowInfo)
            If groupChild IsNot Nothing Then
                groupChild.IsExpanded = False
                Collapse(groupChild)
            End If
        Next
    End Sub

    Private Sub gvTransCode_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvTransCode.R_ServiceGetListRecord
        Dim loClient As GSM01000StreamingServiceClient
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000StreamingService, GSM01000StreamingServiceClient)(e_ServiceClientType.Stream, cServiceNameStream)

        Dim loEx As New R_Exception
        Dim loResult As New List(Of GSM01000TransProfileDTO)
        Dim loList As List(Of GSM01000TransProfileDTOnon)
        Dim loResultList As IEnumerable(Of Byte())
        Dim loMsg As Message

        Try
            ' The property id travels in the streaming context rather than as an argument, so it
            ' must be set before getTransProfile is called.
            R_Utility.R_SetStreamingContext("cPropertyId", cmbProperty.SelectedValue)

            loMsg = loClient.getTransProfile()

            loResultList = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)

            loList = R_Utility.R_CombineData(Of GSM01000TransProfileDTOnon)(loResultList)


            For Each ldto As GSM01000TransProfileDTOnon In loList
                ' Mapping stops at the first Nothing entry, so any items after it are dropped from
                ' the grid.
                If ldto IsNot Nothing Then
                    loResult.Add(New GSM01000TransProfileDTO With {
                     ._cTransactionCode = ldto.cTransactionCode,
                     ._cTransactionName = ldto.cTransactionName,
                     ._cModuleName = ldto.cModuleName
                    })
                Else
                    Exit For
                End If

            Next

            ' Assigned only on success. On any failure the result is left as passed in, and the
            ' error is raised after the client closes.
            poListEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            ' The service fault carries its own exception list, which is copied in whole.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs on success and failure alike, closing the channel unless it is already closed.
            If loClient IsNot Nothing Then
                If loClient.State = CommunicationState.Closed Then
                Else
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

#Region "Conductor Event"
    Private Sub conGSM01000_R_AfterSave(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conGSM01000.R_AfterSave
    End Sub

#End Region

End Class
