' Wraps the calls this screen makes to two service endpoints. A normal service answers property
' validation and performs the synchronization, and a streaming service returns the list of data
' codes. Every call opens its own proxy and releases it in Finally. ValidateProperty and
' SynchronizeProcess rethrow collected errors to the event handlers. GetCmbDataCode shows its
' errors itself and returns whatever rows it gathered.
Imports R_Common
Imports R_FrontEnd
Imports GSB01010Common

Public Class GSB01010

#Region "Constant"
    ''' <summary>
    ''' Relative endpoint paths handed to R_GetServiceClient together with the client type.
    ''' </summary>
    Const cService As String = "GSB01010Service/GSB01010Service.svc"
    Const cStreamingService As String = "GSB01010Service/GSB01010StreamingService.svc"
#End Region

#Region "Function Service"
    Public Function ValidateProperty() As String
        Dim loEx As New R_Exception
        Dim loRtn As String

        Dim loProxy As GSB01010ServiceRef.GSB01010ServiceClient
        Dim loDTO As New GSB01010ServiceRef.GSB01010DTO

        loProxy = R_ServiceClientWrapper.R_GetServiceClient(Of GSB01010ServiceRef.IGSB01010Service, GSB01010ServiceRef.GSB01010ServiceClient)(e_ServiceClientType.e_ServiceClient_Deafult, cService)
        loRtn = ""

        Try
            loRtn = loProxy.ValidateProperty(VAR_CCOMP_ID)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' A faulted channel is aborted, because Close on it would throw. Any other open
            ' channel is closed gracefully.
            If loProxy IsNot Nothing Then
                If loProxy.State = ServiceModel.CommunicationState.Faulted Then
                    loProxy.Abort()
                ElseIf loProxy.State <> ServiceModel.CommunicationState.Closed Then
                    loProxy.Close()
                End If

                loProxy = Nothing
            End If
        End Try

        ' Errors are rethrown only after the proxy is released, so the caller's handler displays
        ' them.
        loEx.ThrowExceptionIfErrors()

        Return loRtn
    End Function

    Private Function GetCmbDataCode() As List(Of GSB01010ServiceRef.GSB01010DTO)
        Dim loProxy As GSB01010StreamingServiceRef.GSB01010StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSB01010StreamingServiceRef.IGSB01010StreamingService, GSB01010StreamingServiceRef.GSB01010StreamingServiceClient)(e_ServiceClientType.e_ServiceClient_Streaming, cStreamingService)
        Dim loResult As New List(Of GSB01010ServiceRef.GSB01010DTO)

        Dim loEx As New R_Exception

        Try
            ' The company ID travels in the streaming context rather than as an argument, so it
            ' must be set before GetCmbDataCode is called.
            R_Utility.R_SetStreamingContext("CCOMPANY_ID", VAR_CCOMP_ID)

            Dim loMessage As ServiceModel.Channels.Message = loProxy.GetCmbDataCode()

            ' The message body arrives as byte chunks, which R_CombineData turns back into a list
            ' of streaming DTOs.
            Dim loResultReadFromMessage As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)

            Dim loData As List(Of GSB01010StreamingDTO) = R_Utility.R_CombineData(Of GSB01010StreamingDTO)(loResultReadFromMessage)

            For Each loItem As GSB01010StreamingDTO In loData
                If loItem IsNot Nothing Then
                    ' Rows are copied into the service DTO type, which the combo's selection
                    ' handler casts to.
                    loResult.Add(New GSB01010ServiceRef.GSB01010DTO With {._CDATA_CODE = loItem.CDATA_CODE, ._CDATA_DESC = loItem.CDATA_DESC})
                Else
                    ' The first Nothing item ends the loop, and any later rows are dropped.
                    Exit For
                End If
            Next

        Catch fex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' The service's own exception list is copied entry by entry instead of wrapping the
            ' fault.
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As ServiceModel.FaultException
            loEx.Add(fex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loProxy IsNot Nothing Then
                If loProxy.State <> ServiceModel.CommunicationState.Closed Then
                    loProxy.Close()
                End If

                loProxy = Nothing
            End If
        End Try

        ' On error the user sees the message, and the caller still receives a partial or empty
        ' list.
        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If

        Return loResult
    End Function

#End Region
    Public Sub SynchronizeProcess()
        Dim loEx As New R_Exception
        Dim loProxy As GSB01010ServiceRef.GSB01010ServiceClient
        Dim loDTO As New GSB01010ServiceRef.GSB01010DTO

        Dim lcMsg As String

        loProxy = R_ServiceClientWrapper. _
                            R_GetServiceClient(Of GSB01010ServiceRef.IGSB01010Service, GSB01010ServiceRef.GSB01010ServiceClient) _
                            (e_ServiceClientType.e_ServiceClient_Deafult, cService)

        lcMsg = ""

        Try
            With loDTO
                ._CCOMPANY_ID = VAR_CCOMP_ID
                ' Process is enabled only while a code is selected, so a value is normally present
                ' here.
                ._CDATA_CODE = CStr(cmbDataCode.SelectedValue)
            End With
            loProxy.SynchronizeProcess(loDTO)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loProxy IsNot Nothing Then
                If loProxy.State = ServiceModel.CommunicationState.Faulted Then
                    loProxy.Abort()
                ElseIf loProxy.State <> ServiceModel.CommunicationState.Closed Then
                    loProxy.Close()
                End If

                loProxy = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub
End Class
