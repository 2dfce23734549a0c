' Shows lock records in a grid and lets the user end one of them. Loading the list uses a
' streaming service and sends the company ID through the streaming context. The reply is rebuilt
' as SAM01500DTO grid rows. Deleting uses the regular service. Each service handler collects any
' exception in an R_Exception and rethrows it after the call, so the caller gets a single error
' object.
Imports R_Common
Imports R_FrontEnd
Imports SAM01500Front.SAT01000StreamingServiceRef
Imports System.ServiceModel.Channels
Imports SAM01500Common

Public Class SAM01500
    ''' <summary>
    ''' Relative address of the regular service, used only for deletes.
    ''' </summary>
    Private C_ServiceName As String = "SAM01500Service/SAM01500Service.svc"
    ''' <summary>
    ''' Relative address of the streaming service, used only to read the lock list.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAM01500Service/SAM01500StreamingService/SAM01500StreamingService.svc"
    Private _CUSERID As String
    Private _CCOMPID As String
    ''' <summary>
    ''' Caches the user and company IDs from R_GlobalVar and fills the grid once when the form
    ''' opens; the empty DTO passed to R_RefreshGrid is not read by the list handler.
    ''' </summary>
    Private Sub SAM01500_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim reso As New SAM01500FrontResources.Resources_Dummy_Class
        _CUSERID = R_GlobalVar.UserId
        _CCOMPID = R_GlobalVar.CompId

        gvLocking.R_RefreshGrid(New SAT01000ServiceRef.SAM01500DTO)
    End Sub


    ''' <summary>
    ''' poEntity must be a SAM01500DTO; a failed cast or service error is caught and rethrown below
    ''' as an R_Exception.
    ''' </summary>
    Private Sub gvLocking_R_ServiceDelete(poEntity As Object) Handles gvLocking.R_ServiceDelete
        Dim loGateway As SAT01000ServiceRef.SAM01500ServiceClient
        Dim loEx As R_Exception

        loGateway = R_ServiceClientWrapper.R_GetServiceClient(Of SAT01000ServiceRef.ISAM01500Service, SAT01000ServiceRef.SAM01500ServiceClient)(e_ServiceClientType.ServiceClient, C_ServiceName)
        loEx = New R_Exception()
        'Proses Delete
        Try
            loGateway.Svc_R_Delete(CType(poEntity, SAT01000ServiceRef.SAM01500DTO))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The reply Message is read as byte chunks, and R_CombineData reassembles them into
    ''' SAM01500DTOnon items whose dates arrive as strings.
    ''' </summary>
    Private Sub gvLocking_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvLocking.R_ServiceGetListRecord

        Dim loClient As SAM01500StreamingServiceClient
        Dim loEx As New R_Exception
        Dim lcMessage As Message
        Dim loResultDataPartial As IEnumerable(Of Byte())
        Dim loResult As List(Of SAM01500DTOnon)
        Dim loDTO As SAM01500DTOnon
        Dim loResultList As New List(Of SAT01000ServiceRef.SAM01500DTO)

        loClient = _
            R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of ISAM01500StreamingService, SAM01500StreamingServiceClient) _
                        (R_FrontEnd.e_ServiceClientType.StreamingServiceClient, C_ServiceNameStream)
        Try
            ' Must be set before getLockingList, because the company ID travels in the streaming
            ' context rather than as a call argument.
            R_Utility.R_SetStreamingContext("cCompId", R_FrontEnd.R_GlobalVar.CompId)
            lcMessage = loClient.getLockingList()

            loResultDataPartial = R_StreamUtility(Of Byte()).ReadFromMessage(lcMessage)
            loResult = CType(R_Utility.R_CombineData(Of SAM01500DTOnon)(loResultDataPartial), List(Of SAM01500DTOnon))


            ' DateTime.Parse uses the current culture; an unparsable date throws, is caught, and
            ' leaves poListEntityResult unassigned.
            For Each loDTO In loResult
                If (loDTO IsNot Nothing) Then
                    loResultList.Add(New SAT01000ServiceRef.SAM01500DTO With {._CCOMPANY_ID = loDTO.CCOMPANY_ID, ._CCOMPANY_NAME = loDTO.CCOMPANY_NAME, _
                                                                              ._CUSER_ID = loDTO.CUSER_ID, ._CUSER_NAME = loDTO.CUSER_NAME, _
                                               ._CCOMPUTER_ID = loDTO.CCOMPUTER_ID, ._DLOGIN_DATE = DateTime.Parse(loDTO.CLOGIN_DATE), _
                                               ._DLAST_ACTIVITY_DATE = DateTime.Parse(loDTO.CLAST_ACTIVITY_DATE)})
                Else
                    ' The first Nothing item ends the copy, so for [A, Nothing, B] only A reaches
                    ' the grid.
                    Exit For
                End If
            Next
            ' Assigned only after the whole loop, so a failure partway leaves the grid without a
            ' partial list.
            poListEntityResult = loResultList
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        gvLocking.R_RefreshGrid(New SAT01000ServiceRef.SAM01500DTO)
    End Sub

    ''' <summary>
    ''' If the delete throws, the exception leaves this handler before the message and the refresh
    ''' run.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        gvLocking_R_ServiceDelete(bsGvLocking.Current)
        MsgBox("End Task Succesfully!")
        gvLocking.R_RefreshGrid(New SAT01000ServiceRef.SAM01500DTO)
    End Sub
End Class
