' Loads a user list from a streaming service into this form's grid. The master's parameter
' refreshes the grid, and the grid's list handler copies that parameter's property, department,
' mode and user fields into the streaming context. It then calls the service, combines the
' streamed records and returns them as the grid's result. Errors are collected, and the client is
' closed before they are rethrown.
Imports System.ServiceModel
Imports Telerik.WinControls.UI
Imports R_Common
Imports R_FrontEnd

Public Class GSL00300
    Private _USER_ID_EXCLUDED As String 
    Private _CCOMPANY_ID As String 
    Private _CDEPT_CODE As String 

    Private Sub GSL00300_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        gvListUser.R_RefreshGrid(poParameter)

    End Sub

#Region "Stream Service State"
    Const cServiceNameStream As String = "GSM01000Service/GSM01020Service/GSM01020StreamingService/GSM01020StreamingService.svc"

#End Region

    Private Sub gvListUser_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvListUser.R_ServiceGetListRecord
        Dim loClient As GSM01000Front.GSM01020StreamingServiceRef.GSM01020StreamingServiceClient

        Dim loEx As New R_Exception
        Dim loResult As List(Of GSM01000Common.GSM01020UserAppDTOnon)

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01020StreamingServiceRef.IGSM01020StreamingService, GSM01020StreamingServiceRef.GSM01020StreamingServiceClient)(
                           e_ServiceClientType.StreamingService, cServiceNameStream)

        loResult = New List(Of GSM01000Common.GSM01020UserAppDTOnon)

        Try
            ' If poEntity is not a GSM01020DTO, the cast throws; that exception is caught below
            ' and rethrown at the end like a service error.
            With CType(poEntity, GSM01020ServiceRef.GSM01020DTO)
                R_Utility.R_SetStreamingContext("cPropertyId", ._CPROPERTY_ID)
                R_Utility.R_SetStreamingContext("cDeptCode", ._cDeptCode)
                R_Utility.R_SetStreamingContext("lDeptMode", ._lDeptMode)
                R_Utility.R_SetStreamingContext("cUserId", ._cUserId)
            End With

            ' getListUser takes no arguments, so the context values set above must be in place
            ' before this call.
            Dim loReadResult = loClient.getListUser()
            
            Dim loRtn As List(Of GSM01000Common.GSM01020UserAppDTOnon) = R_Utility.R_CombineData(Of GSM01000Common.GSM01020UserAppDTOnon)(R_StreamUtility(Of Byte()).ReadFromMessage(loReadResult))
            ' Stops at the first Nothing entry, so a stream of [a, b, Nothing, c] yields only [a,
            ' b].
            For Each loRtnData As GSM01000Common.GSM01020UserAppDTOnon In loRtn
                If loRtnData IsNot Nothing Then
                    loResult.Add(loRtnData)
                Else
                    Exit For
                End If
            Next
            poListEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            ' Copies the service's own error list instead of wrapping the fault itself.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs whether or not the call failed, and skips Close when the client is already
            ' closed.
            If loClient IsNot Nothing Then
                If Not (loClient.State = ServiceModel.CommunicationState.Closed) Then

                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        ' On any caught error this throws, and poListEntityResult stays unassigned by this method.
        loEx.ThrowExceptionIfErrors()
    End Sub

End Class
