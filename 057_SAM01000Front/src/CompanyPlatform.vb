' Shows the platforms linked to one company in a grid and lets the user view, add, edit and delete
' each link through a detail conductor. The grid is filled from a streaming service that returns
' light rows holding only platform type and ID. Single-record get, save and delete go through a
' standard service that uses the full DTO, and the two shapes are converted when a row is opened
' or a record is saved. The company ID comes in as the form parameter on init and is kept in a
' field that the list, get and save steps read, so init must run before them. Lookup buttons open
' other forms and copy the chosen values into the current record.
Imports System.ServiceModel
Imports R_Common
Imports R_FrontEnd

Public Class CompanyPlatform

    ''' <summary>
    ''' Endpoint for per-record get, save and delete calls; the list call uses the streaming
    ''' endpoint below.
    ''' </summary>
    Private C_ServiceName As String = "SAM01000Service/SAM01000PlatformService/SAM01000PlatformService.svc"
    Private C_ServiceNameStream As String = "SAM01000Service/SAM01000StreamingService/SAM01000StreamingService.svc"

    Private _CUSERID As String
    ''' <summary>
    ''' Set once from the init parameter; read by the list, get-record and saving handlers to scope
    ''' every call to this company.
    ''' </summary>
    Private _CCOMPANYID As String

#Region "setup"
    Private Sub CompanyPlatform_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim LoRes As New SAM01000FrontResources.Resources_Dummy_Class

        Try
            ' Each lookup title is the resource caption for the field followed by " Lookup".
            btnLookupPlatformType.R_Title = R_Utility.R_GetMessage(GetType(SAM01000FrontResources.Resources_Dummy_Class), "_CPLATFORM_TYPE") & " Lookup"
            btnLookupPlatformID.R_Title = R_Utility.R_GetMessage(GetType(SAM01000FrontResources.Resources_Dummy_Class), "_CPLATFORM_ID") & " Lookup"
            _CUSERID = R_GlobalVar.UserId
            _CCOMPANYID = CStr(poParameter)

            ' Refreshing the grid raises gvPlatform_R_ServiceGetListRecord; the empty DTO passed
            ' here is not read there, since the company comes from _CCOMPANYID.
            gvPlatform.R_RefreshGrid(New SAM01000PlatformServiceRef.PlatformDTO)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are gathered inside the Try and raised only here, so the caller receives them as
        ' one R_Exception.
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatform_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvPlatform.R_ServiceGetListRecord
        Dim loEx As R_Exception
        Dim loInfoFromStream As SAM01000StreamingServiceRef.PlatformDTOnon
        Dim loStreamingService As SAM01000StreamingServiceRef.SAM01000StreamingServiceClient
        Dim loResultHeader As List(Of SAM01000StreamingServiceRef.PlatformDTOnon) = Nothing
        Dim loRtn As System.ServiceModel.Channels.Message
        Dim loResult As IEnumerable(Of SAM01000StreamingServiceRef.PlatformDTOnon)

        '
        'call class service
        '
        loStreamingService = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of SAM01000StreamingServiceRef.ISAM01000StreamingService, SAM01000StreamingServiceRef.SAM01000StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, C_ServiceNameStream)

        '
        'create variable
        '
        loEx = New R_Exception
        loResultHeader = New List(Of SAM01000StreamingServiceRef.PlatformDTOnon)

        Try
            ' The company ID travels in the streaming context rather than as an argument, so it
            ' must be set before GetPlatformList is called.
            R_Utility.R_SetStreamingContext("CCOMPANY_ID", _CCOMPANYID)
            loRtn = loStreamingService.GetPlatformList

            loResult = R_StreamUtility(Of SAM01000StreamingServiceRef.PlatformDTOnon).ReadFromMessage(loRtn)

            ' Reading stops at the first Nothing item, so any rows after it are not added to the
            ' grid.
            For Each loInfoFromStream In loResult
                If loInfoFromStream Is Nothing Then
                    Exit For
                Else
                    loResultHeader.Add(loInfoFromStream)
                End If
            Next

            ' Assigned only when the whole read succeeds; on failure the result is left untouched
            ' and the gathered error is raised below.
            poListEntityResult = loResultHeader

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' A faulted WCF channel must be aborted, because calling Close on it throws; a healthy
            ' one is closed normally.
            If loStreamingService.State = CommunicationState.Faulted Then loStreamingService.Abort() Else loStreamingService.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub CompanyPlatform_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loEx As R_FrontEnd.R_LockingResult = New R_FrontEnd.R_LockingResult

        Dim loPar As SAM01000PlatformServiceRef.PlatformDTO
        Dim loLockPar As R_Common.R_LockPar
        Dim loUnLockPar As R_Common.R_UnlockPar
        '
        'declare class var
        '
        loPar = DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO)


        '
        'begin set model parameter
        '
        If peLockUnlock = R_eLockUnlock.Lock Then
            ' Company and user for the lock come from the global session, while the key value
            ' below uses the record's own company ID.
            loLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId.Trim
            loLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim
            loLockPar.Program_Id = "SAM01000"

            loLockPar.Table_Name = "SAX_COMPANY_PLATFORM"
            ' Key is company ID, a space, then platform type, e.g. "C01" and "WEB" give "C01 WEB";
            ' the unlock branch builds the same string so it releases the same lock.
            loLockPar.Key_Value = loPar._CCOMPANY_ID & " " & loPar._CPLATFORM_TYPE
            loEx = R_FrontEnd.R_LockingClient.R_Lock(loLockPar)
        ElseIf peLockUnlock = R_eLockUnlock.UnLock Then
            loUnLockPar.Program_Id = "SAM01000"
            loUnLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId.Trim
            loUnLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim
            loUnLockPar.Table_Name = "SAX_COMPANY_PLATFORM"
            loUnLockPar.Key_Value = loPar._CCOMPANY_ID & " " & loPar._CPLATFORM_TYPE
            loEx = R_FrontEnd.R_LockingClient.R_Unlock(loUnLockPar)
        End If

        ' The conductor uses this flag to decide whether editing or deleting may go on.
        plSuccessLockUnlock = loEx.IsSuccess

        ' Only a locking result that carries an exception is raised; a plain failure is reported
        ' through the flag alone.
        If Not loEx.Exception Is Nothing Then
            loEx.Exception.ThrowExceptionIfErrors()
        End If
    End Sub

    Private Sub conDetail_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conDetail.R_ServiceGetRecord
        Dim loEx As New R_Exception
        Dim loSvc As SAM01000PlatformServiceRef.SAM01000PlatformServiceClient
        Dim loData As SAM01000PlatformServiceRef.PlatformDTO

        loSvc = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01000PlatformServiceRef.ISAM01000PlatformService, SAM01000PlatformServiceRef.SAM01000PlatformServiceClient)(e_ServiceClientType.StandardServiceClient, C_ServiceName)

        loData = New SAM01000PlatformServiceRef.PlatformDTO

        Try
            With loData
                ._CCOMPANY_ID = _CCOMPANYID
                ' poEntity here is the grid row, not the full DTO, so only company ID and platform
                ' type are sent; together they pick the record the service returns.
                ._CPLATFORM_TYPE = DirectCast(poEntity, SAM01000StreamingServiceRef.PlatformDTOnon).CPLATFORM_TYPE
            End With

            poEntityResult = loSvc.Svc_R_GetRecord(loData)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loSvc.State = CommunicationState.Faulted Then loSvc.Abort() Else loSvc.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' A new record is stamped with the current user and local time for both create and update
    ''' fields before the user edits it.
    ''' </summary>
    Private Sub conDetail_R_AfterAdd(ByRef poEntity As Object) Handles conDetail.R_AfterAdd
        With DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO)
            ._CCREATE_BY = R_FrontEnd.R_GlobalVar.UserId
            ._CUPDATE_BY = R_FrontEnd.R_GlobalVar.UserId
            ._DCREATE_DATE = DateTime.Now
            ._DUPDATE_DATE = DateTime.Now
        End With
    End Sub

    Private Sub conDetail_R_Saving(ByRef poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDetail.R_Saving
        With DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO)
            ._CUSER_ID = R_GlobalVar.UserId
            ' Timestamp is sent as text in year-month-day 24-hour form, separate from the DateTime
            ' fields.
            ._CDATENOW = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
            ' Overwrites any company ID on the entity, so a saved record always belongs to the
            ' company this form was opened for.
            ._CCOMPANY_ID = _CCOMPANYID
        End With
    End Sub

    Private Sub conDetail_R_ServiceSave(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conDetail.R_ServiceSave
        Dim loEx As New R_Exception
        Dim loSvc As SAM01000PlatformServiceRef.SAM01000PlatformServiceClient
        loSvc = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01000PlatformServiceRef.ISAM01000PlatformService, SAM01000PlatformServiceRef.SAM01000PlatformServiceClient)(e_ServiceClientType.StandardServiceClient, C_ServiceName)

        Try
            ' peMode tells the service whether this is an add or an edit; the returned DTO becomes
            ' the record the conductor shows.
            poEntityResult = loSvc.Svc_R_Save(DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO), peMode)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loSvc.State = CommunicationState.Faulted Then loSvc.Abort() Else loSvc.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_ServiceDelete(poEntity As Object) Handles conDetail.R_ServiceDelete
        Dim loEx As New R_Exception
        Dim loSvc As SAM01000PlatformServiceRef.SAM01000PlatformServiceClient
        loSvc = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01000PlatformServiceRef.ISAM01000PlatformService, SAM01000PlatformServiceRef.SAM01000PlatformServiceClient)(e_ServiceClientType.StandardServiceClient, C_ServiceName)

        Try
            ' The full DTO is sent, so the service receives the same key fields used for locking.
            loSvc.Svc_R_Delete(DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loSvc.State = CommunicationState.Faulted Then loSvc.Abort() Else loSvc.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_BeforeCancel(ByRef poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_BeforeCancel

    End Sub

    Private Sub conDetail_R_Validation(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_Validation
        Dim loEx As New R_Exception

        Try
            ' Checks read the text boxes, not the entity, and all three run, so several
            ' missing-field errors can be raised together.
            If String.IsNullOrWhiteSpace(txtPlatformType.Text) Then
                ' Error texts come from the form's resource class by code.
                loEx.Add(GetResErr("PS021"))
            End If
            If String.IsNullOrWhiteSpace(txtPlatformID.Text) Then
                loEx.Add(GetResErr("PS022"))
            End If
            If String.IsNullOrWhiteSpace(txtAssemblyName.Text) Then
                loEx.Add(GetResErr("PS023"))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conDetail.R_ConvertToGridEntity
        Dim loEx As New R_Exception

        Try
            ' Converts the saved DTO back into the row shape the grid holds, copying only platform
            ' type and ID.
            poGridEntity = New SAM01000StreamingServiceRef.PlatformDTOnon With {
                .CPLATFORM_TYPE = DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO)._CPLATFORM_TYPE,
                .CPLATFORM_ID = DirectCast(poEntity, SAM01000PlatformServiceRef.PlatformDTO)._CPLATFORM_ID
            }
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnLookupPlatformType_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupPlatformType.R_Before_Open_Form
        poTargetForm = New SAM02700Front.SAM02700
    End Sub

    Private Sub btnLookupPlatformType_R_Return_LookUp(poReturnObject As Object) Handles btnLookupPlatformType.R_Return_LookUp
        ' poReturnObject is late bound, so its members are resolved at run time and must exist on
        ' whatever the lookup form returns.
        txtPlatformType.Text = poReturnObject._CPLATFORM_TYPE
        ' The value is also written into the bound record so it reaches the DTO even if the text
        ' box binding does not push it.
        DirectCast(bsDetail.Current, SAM01000PlatformServiceRef.PlatformDTO)._CPLATFORM_TYPE = poReturnObject._CPLATFORM_TYPE
        ' The name goes only to the display box; the record keeps just the type code.
        txtPlatformTypeName.Text = poReturnObject._CPLATFORM_TYPE_NAME
    End Sub

    Private Sub btnLookupPlatformID_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupPlatformID.R_Before_Open_Form
        poTargetForm = New SAM02600Front.SAM02600
    End Sub

    Private Sub btnLookupPlatformID_R_Return_LookUp(poReturnObject As Object) Handles btnLookupPlatformID.R_Return_LookUp
        txtPlatformID.Text = poReturnObject._CPLATFORM_ID
        ' Same pattern as the platform type lookup: the ID goes to both the text box and the
        ' current record, the name only to the screen.
        DirectCast(bsDetail.Current, SAM01000PlatformServiceRef.PlatformDTO)._CPLATFORM_ID = poReturnObject._CPLATFORM_ID
        txtPlatformName.Text = poReturnObject._CPLATFORM_NAME
    End Sub

#End Region

#Region "GetResourceMessage"
    Private Function GetResMsg(ByVal pcErrNo As String) As String
        ' Returns the resource message for the given code as plain text.
        Return R_Utility.R_GetMessage(GetType(SAM01000FrontResources.Resources_Dummy_Class), pcErrNo).ToString()
    End Function

    Private Function GetResErr(ByVal pcErrNo As String) As R_Common.R_Error
        ' Returns the resource entry as an R_Error, the form the validation handler adds to its
        ' R_Exception.
        Return R_Utility.R_GetError(GetType(SAM01000FrontResources.Resources_Dummy_Class), pcErrNo)
    End Function
#End Region

End Class
