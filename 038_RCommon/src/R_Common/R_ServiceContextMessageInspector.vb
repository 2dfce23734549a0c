' Carries R_Context's call-context dictionaries across WCF client calls. Before a request goes
' out, it adds the non-empty internal, custom and streaming dictionaries as message headers named
' after their context kinds. It also sets an ACCESS_TOKEN HTTP header from the shared token. After
' a reply arrives, it replaces the local server and custom dictionaries with any found in reply
' headers. Server context therefore flows only from service to client, while internal and
' streaming context flow only from client to service.
Imports System.ServiceModel
Imports System.ServiceModel.Dispatcher
Imports System.ServiceModel.Channels
Imports R_Common

Namespace R_Common
Public Class R_ServiceContextMessageInspector
    Implements IClientMessageInspector

#Region "Interface Implementation"
    Public Function BeforeSendRequest(ByRef request As System.ServiceModel.Channels.Message, channel As System.ServiceModel.IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
        Dim lcAccessToken As String
        Dim llIsReqHTTP As Boolean
        Dim lo_msgRequestProp As HttpRequestMessageProperty

        '1.  Add InternalContext
        If R_Context._GetInternalContext() IsNot Nothing AndAlso R_Context._GetInternalContext.Count > 0 Then
            ' Headers use an empty namespace, the same one AfterReceiveReply uses to find reply
            ' headers; a missing or empty dictionary adds no header.
            request.Headers.Add(MessageHeader.CreateHeader(R_Context.eContextType.R_InternalContext.ToString(), String.Empty, R_Context._GetInternalContext()))
        End If

        '2.  Add Custom Context
        If R_Context.R_GetContext() IsNot Nothing AndAlso R_Context.R_GetContext.Count > 0 Then
            request.Headers.Add(MessageHeader.CreateHeader(R_Context.eContextType.R_CustomContext.ToString(), String.Empty, R_Context.R_GetContext()))

        End If

        '3.  Add Streaming Context
        If R_Context.R_GetStreamingContext IsNot Nothing AndAlso R_Context.R_GetStreamingContext.Count > 0 Then
            request.Headers.Add(MessageHeader.CreateHeader(R_Context.eContextType.R_StreamingContext.ToString(), String.Empty, R_Context.R_GetStreamingContext))
        End If

        'setting ke header
        llIsReqHTTP = False

        ' Any exception while looking up the HTTP property is treated the same as the property
        ' being absent.
        Try
            If Not request.Properties(HttpRequestMessageProperty.Name) Is Nothing Then
                llIsReqHTTP = True
            End If
        Catch ex As Exception
            'tidak dibutuhkan apapun cukup Throw kalau benar benar untuk tes saja
        End Try


        If llIsReqHTTP Then
            lo_msgRequestProp = DirectCast(request.Properties(HttpRequestMessageProperty.Name), HttpRequestMessageProperty)
        Else
            ' Without an existing HTTP property, a new one is attached so the token header still
            ' has somewhere to go.
            lo_msgRequestProp = New HttpRequestMessageProperty()
            request.Properties.Add(HttpRequestMessageProperty.Name, lo_msgRequestProp)
        End If

        ' The header is written on every request, carrying the shared token even when it is still
        ' the empty default.
        If lo_msgRequestProp.Headers("ACCESS_TOKEN") IsNot Nothing Then
            lo_msgRequestProp.Headers("ACCESS_TOKEN") = R_Context._AccessToken
        Else
            lo_msgRequestProp.Headers.Add("ACCESS_TOKEN", R_Context._AccessToken)
        End If


        ' No correlation state is returned; AfterReceiveReply does not read its correlationState.
        Return Nothing
    End Function

    Public Sub AfterReceiveReply(ByRef reply As System.ServiceModel.Channels.Message, correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
        Dim lnIdx As Integer
        Dim loEx As New R_Exception

        Try
            '1.  ServerContext Processing
            lnIdx = reply.Headers.FindHeader(R_Context.eContextType.R_ServerContext.ToString(), String.Empty)
            If lnIdx <> -1 Then '1b.  Context Found
                Try
                    '2a.  Read ServerContext
                    R_Context._SetServerContext(reply.Headers.GetHeader(Of Dictionary(Of String, Object))(lnIdx))
                Catch ex As Exception
                    Throw ex
                End Try
            End If

            '2.  Custom Processing
            lnIdx = reply.Headers.FindHeader(R_Context.eContextType.R_CustomContext.ToString(), String.Empty)
            If lnIdx <> -1 Then '2b.  Context Found
                ' Replaces the whole custom dictionary, so local custom entries absent from the
                ' reply's copy are dropped.
                R_Context.R_SetContext(reply.Headers.GetHeader(Of Dictionary(Of String, Object))(lnIdx))
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Reached after the Try whether or not a step failed; errors caught above reach the caller
        ' only through this call.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
#End Region

End Class
End Namespace
