' Runs a grid maintenance form for currency records, backed by two service endpoints. On first
' initialisation it sets the dock header, captures the user id and refreshes the grid with an
' empty DTO. The list is fetched through the streaming endpoint. Single-record reads, saves, the
' delete check and deletes go through the regular endpoint, each with a fresh proxy per call.
' Every handler collects failures in an R_Exception and rethrows them at the end, so the grid
' framework sees one combined error.
Option Compare Text

Imports R_Common
Imports R_FrontEnd

Public Class SAM00100

    ''' <summary>
    ''' Relative service paths. The regular one serves the delete check, delete, get and save
    ''' handlers. The streaming one serves only the list handler.
    ''' </summary>
    Dim C_ServiceName, C_ServiceNameStream As String
    ''' <summary>
    ''' Filled in R_Init_From_Master and read by R_AfterAdd and R_Saving. If either runs before
    ''' initialisation, the value is Nothing.
    ''' </summary>
    Dim _CUSERID As String

    Sub New()
        C_ServiceName = "SAM00100Service/SAM00100Service.svc"
        C_ServiceNameStream = "SAM00100Service/SAM00100StreamingService/SAM00100StreamingService.svc"
        InitializeComponent()
    End Sub

    Private Sub SAM00100Front_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcErrorList As New R_Exception
        Dim lcResource As New SAM00100FrontResources.Resources_Dummy_Class

        Try
            ' Components are handed to the framework only when the form opens without a parameter.
            If poParameter Is Nothing Then
                Me.R_Components = components
            End If

            preRateType.R_HeaderTitle = R_Utility.R_GetMessage(GetType(SAM00100FrontResources.Resources_Dummy_Class), "_MasterRateType", Nothing, "")
            _CUSERID = R_GlobalVar.UserId
            ' An empty DTO is passed as the refresh criteria, so nothing filters the list request.
            gvCurr.R_RefreshGrid(New SAM0100ServiceRef.SAM00100DTO)

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        ' Errors caught above surface here, after the try block, instead of escaping
        ' mid-initialisation.
        lcErrorList.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_AfterAdd(ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvCurr.R_AfterAdd
        ' Creator and updater both start as the current user. DateTime.Now is read separately for
        ' each date column, so the two stamps can differ by a few ticks.
        poGridCellCollection("_CCREATE_BY").Value = _CUSERID
        poGridCellCollection("_DCREATE_DATE").Value = DateTime.Now
        poGridCellCollection("_CUPDATE_BY").Value = _CUSERID
        poGridCellCollection("_DUPDATE_DATE").Value = DateTime.Now
    End Sub

#Region "Grid Currency Rate Type Function"

    Private Sub gvCurr_R_BeforeDelete(ByVal poEntity As Object, ByRef plAllowDelete As Boolean) Handles gvCurr.R_BeforeDelete
        Dim lcProxy As SAM0100ServiceRef.SAM00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM0100ServiceRef.ISAM00100Service, SAM0100ServiceRef.SAM00100ServiceClient)(e_ServiceClientType.ServiceClientProduct, C_ServiceName)
        Dim lcErrorList As New R_Exception

        Try

            ' checkDel returns True when the currency code is still in use, so the result is
            ' negated. For example, checkDel returning False gives plAllowDelete = True and the
            ' delete proceeds.
            plAllowDelete = Not lcProxy.checkDel(DirectCast(poEntity, SAM0100ServiceRef.SAM00100DTO)._CCURRENCY_CODE)

            ' Close runs only on the success path. The catch block aborts the proxy instead.
            lcProxy.Close()

            If plAllowDelete = False Then
                ' Adding this message makes ThrowExceptionIfErrors below raise it, which stops the
                ' delete as well as leaving plAllowDelete False.
                lcErrorList.Add("", "Currency is being used by some company!")
            End If

        Catch ex As Exception
            lcErrorList.Add(ex)
            lcProxy.Abort()
        End Try

        lcErrorList.ThrowExceptionIfErrors()

    End Sub

    Private Sub gvCurr_R_Saving(ByRef poEntity As Object, ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode) Handles gvCurr.R_Saving
        Dim lcItem As SAM0100ServiceRef.SAM00100DTO

        lcItem = DirectCast(poEntity, SAM0100ServiceRef.SAM00100DTO)
        ' Company, user and timestamp are stamped onto the entity just before it goes to
        ' R_ServiceSave. These fields are never taken from the grid cells.
        lcItem._CCOMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
        lcItem._CUSER_ID = _CUSERID
        ' The timestamp is sent as a string in 24-hour, zero-padded form, so 2:05 PM becomes
        ' "14:05:00" in the time part.
        lcItem._DDATE = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        lcItem = Nothing

    End Sub

    Private Sub gvCurr_R_ServiceDelete(ByVal poEntity As Object) Handles gvCurr.R_ServiceDelete
        Dim lcProxy As SAM0100ServiceRef.SAM00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM0100ServiceRef.ISAM00100Service, SAM0100ServiceRef.SAM00100ServiceClient)(e_ServiceClientType.ServiceClientProduct, C_ServiceName)
        Dim lcErrorList As New R_Exception

        Try

            ' The entity is cast to the service DTO. An entity of another type throws
            ' InvalidCastException, which is collected and rethrown.
            lcProxy.Svc_R_Delete(DirectCast(poEntity, SAM0100ServiceRef.SAM00100DTO))
            lcProxy.Close()

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        lcErrorList.ThrowExceptionIfErrors()

    End Sub

    Private Sub gvCurr_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvCurr.R_ServiceGetListRecord
        ' The list uses the streaming endpoint, so the result arrives as a raw message rather than
        ' a typed reply.
        Dim lcProxy As SAM0100StreamingServiceRef.SAM00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM0100StreamingServiceRef.ISAM00100StreamingService, SAM0100StreamingServiceRef.SAM00100StreamingServiceClient)(e_ServiceClientType.StreamingClientProduct, C_ServiceNameStream)
        Dim lcErrorList As New R_Exception
        Dim lcResultData As New List(Of SAM0100ServiceRef.SAM00100DTO)
        Dim lcResultDTO As New List(Of SAM00100Common.SAM00100StreamingDTO)

        Try
            Dim loResult As IEnumerable(Of Byte())

            Dim loMessage As System.ServiceModel.Channels.Message

            loMessage = lcProxy.getCurrList()

            ' The message body is read as a sequence of byte chunks. R_CombineData then rebuilds
            ' them into the streaming DTO list.
            loResult = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)

            lcResultDTO = R_Utility.R_CombineData(Of SAM00100Common.SAM00100StreamingDTO)(loResult)
            lcProxy.Close()

            ' Each streaming DTO is copied field by field into the grid's service DTO. The first
            ' Nothing item ends the loop, so an input of A, B, Nothing, C yields only A and B.
            For Each item In lcResultDTO
                If item IsNot Nothing Then
                    lcResultData.Add(New SAM0100ServiceRef.SAM00100DTO With {
                                     ._CCURRENCY_CODE = item.CCURRENCY_CODE,
                                     ._CCURRENCY_NAME = item.CCURRENCY_NAME, ._CCURRENCY_SYMBOL = item.CCURRENCY_SYMBOL,
                                     ._CCREATE_BY = item.CCREATE_BY, ._DCREATE_DATE = item.DCREATE_DATE,
                                     ._CUPDATE_BY = item.CUPDATE_BY, ._DUPDATE_DATE = item.DUPDATE_DATE})
                Else
                    Exit For
                End If
            Next

            ' The result is assigned only when every step succeeded. On an exception
            ' poListEntityResult is left as it was and the error is rethrown.
            poListEntityResult = lcResultData

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        lcErrorList.ThrowExceptionIfErrors()

    End Sub

    Private Sub gvCurr_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles gvCurr.R_ServiceGetRecord
        Dim lcProxy As SAM0100ServiceRef.SAM00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM0100ServiceRef.ISAM00100Service, SAM0100ServiceRef.SAM00100ServiceClient)(e_ServiceClientType.ServiceClientProduct, C_ServiceName)
        Dim lcErrorList As New R_Exception

        Try

            poEntityResult = lcProxy.Svc_R_GetRecord(DirectCast(poEntity, SAM0100ServiceRef.SAM00100DTO))
            lcProxy.Close()

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        lcErrorList.ThrowExceptionIfErrors()

    End Sub

    Private Sub gvCurr_R_ServiceSave(ByVal poEntity As Object, ByVal peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvCurr.R_ServiceSave
        Dim lcProxy As SAM0100ServiceRef.SAM00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM0100ServiceRef.ISAM00100Service, SAM0100ServiceRef.SAM00100ServiceClient)(e_ServiceClientType.ServiceClientProduct, C_ServiceName)
        Dim lcErrorList As New R_Exception

        Try
            ' The grid mode is forwarded so the service can tell an insert from an update.
            poEntityResult = lcProxy.Svc_R_Save(DirectCast(poEntity, SAM0100ServiceRef.SAM00100DTO), peGridMode)
            lcProxy.Close()

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        lcErrorList.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvCurr_R_Validation(ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvCurr.R_Validation
        Dim lcErrorList As New R_Exception

        Try
            ' The currency code is checked only when adding. In other modes it is not validated
            ' here.
            If peGridMode = R_eGridMode.Add Then
                If String.IsNullOrEmpty(poGridCellCollection("_CCURRENCY_CODE").Value) = True Then
                    lcErrorList.Add(R_Utility.R_GetError(GetType(SAM00100FrontResources.Resources_Dummy_Class), "_err001", Nothing, ""))
                Else
                    ' Codes longer than four characters are rejected: "ABCD" passes, "ABCDE"
                    ' raises _err002.
                    If poGridCellCollection("_CCURRENCY_CODE").Value.ToString.Length > 4 Then
                        lcErrorList.Add(R_Utility.R_GetError(GetType(SAM00100FrontResources.Resources_Dummy_Class), "_err002", Nothing, ""))
                    End If
                End If
            End If

            'currency name
            If String.IsNullOrEmpty(poGridCellCollection("_CCURRENCY_NAME").Value) Then
                lcErrorList.Add(R_Utility.R_GetError(GetType(SAM00100FrontResources.Resources_Dummy_Class), "_err003", Nothing, ""))
            Else
                ' The name limit is 30 characters: 30 passes, 31 raises _err004.
                If poGridCellCollection("_CCURRENCY_NAME").Value.ToString.Length > 30 Then
                    lcErrorList.Add(R_Utility.R_GetError(GetType(SAM00100FrontResources.Resources_Dummy_Class), "_err004", Nothing, ""))
                End If
            End If

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        ' Code and name errors accumulate in one list, so a row with an empty code and a
        ' 31-character name reports both messages together.
        If lcErrorList.Haserror Then
            lcErrorList.ThrowExceptionIfErrors()
            plCancel = True
        End If
    End Sub

#End Region

    Private Sub btnLoad_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLoad.R_Before_Open_Form
        ' The load button opens SAM00110 and passes no parameter.
        poTargetForm = New SAM00110
    End Sub

    Private Sub SAM00100_R_LockUnlock(ByVal peLockUnlock As R_FrontEnd.R_eLockUnlock, ByVal poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        ' Lock and unlock always report success without calling any service, so the grid never
        ' blocks on a record lock.
        plSuccessLockUnlock = True
    End Sub

    Private Sub preRateType_R_InstantiateDock(ByRef poTargetForm As R_FrontEnd.R_FormBase) Handles preRateType.R_InstantiateDock
        ' The dock is filled with a new SAM00120 form each time it is instantiated.
        poTargetForm = New SAM00120
    End Sub
End Class
