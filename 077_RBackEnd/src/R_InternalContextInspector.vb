Imports System.ServiceModel.Dispatcher
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common.R_Context
Imports System.IO

''' <summary>
''' Message inspector that reads context dictionaries carried as SOAP headers on each incoming
''' request and writes server and custom context back onto the reply. Header names are the
''' eContextType member names with an empty namespace, so the client must use the same names.
''' </summary>
Public Class R_InternalContextInspector
    Implements IDispatchMessageInspector

    ''' <summary>
    ''' Looks up three optional headers in turn: internal, custom and streaming. An absent header
    ''' (FindHeader returns -1) is skipped. Any failure is collected into an R_Exception and logged,
    ''' then rethrown as a service exception by ConvertAndThrowToServiceExceptionIfErrors, so a bad
    ''' header rejects the request before the operation runs. Returns Nothing, so BeforeSendReply
    ''' gets no correlation state.
    ''' </summary>
    Public Function AfterReceiveRequest(ByRef request As System.ServiceModel.Channels.Message, _
                                        ByVal channel As System.ServiceModel.IClientChannel, _
                                        ByVal instanceContext As System.ServiceModel.InstanceContext) As Object Implements System.ServiceModel.Dispatcher.IDispatchMessageInspector.AfterReceiveRequest
        Dim headerIndex As Integer
        Dim loException As R_Common.R_Exception

        loException = New R_Common.R_Exception

        Dim objectString As String = instanceContext.GetServiceInstance().GetType().Name.Trim()
        '21 Apr 2015
        Dim methodString As String = Path.GetFileName(OperationContext.Current.IncomingMessageHeaders.Action).ToString().Trim()

        Try
            headerIndex = request.Headers.FindHeader(eContextType.R_InternalContext.ToString, String.Empty)

            If Not headerIndex = -1 Then
                Try
                    ' A CultureInfo newly built from the current culture's name is writable,
                    ' unlike a cached read-only instance, which is why its number and date formats
                    ' can be changed below.
                    Dim cultInfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(Globalization.CultureInfo.CurrentCulture.Name)
                    Dim numInfo As System.Globalization.NumberFormatInfo
                    Dim dateInfo As System.Globalization.DateTimeFormatInfo

                    Dim dicInternal As Dictionary(Of String, Object)
                    dicInternal = request.Headers.GetHeader(Of Dictionary(Of String, Object))(headerIndex)

                    ' The CULTURE_FORMAT and global-variable values read below come back through
                    ' _GetInternalContext after this dictionary is handed to _SetInternalContext.
                    Call _SetInternalContext(dicInternal)

                    Try
                        If _GetInternalContext("CULTURE_FORMAT_DecimalSeparator") IsNot Nothing Then
                            numInfo = cultInfo.NumberFormat
                            numInfo.NumberDecimalSeparator = "."
                            numInfo.NumberGroupSeparator = ","

                            dateInfo = cultInfo.DateTimeFormat
                            dateInfo.LongDatePattern = CType(_GetInternalContext("CULTURE_FORMAT_LongDate"), String)
                            dateInfo.ShortDatePattern = CType(_GetInternalContext("CULTURE_FORMAT_ShortDate"), String)
                            dateInfo.LongTimePattern = CType(_GetInternalContext("CULTURE_FORMAT_LongTime"), String)
                            dateInfo.ShortTimePattern = CType(_GetInternalContext("CULTURE_FORMAT_ShortTime"), String)

                            ' Puts the changed culture on the thread that goes on to run the
                            ' operation, so parsing and formatting there use these separators and
                            ' patterns.
                            System.Threading.Thread.CurrentThread.CurrentCulture = cultInfo

                            R_ContextLogger.Log.Debug("Decimal separator : " & _GetInternalContext("CULTURE_FORMAT_DecimalSeparator"))
                            R_ContextLogger.Log.Debug("Current thread : " & System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                        End If
                    Catch ex As Exception

                    End Try

                    '----26 Juli 2018 menambahkan reset globalvariable
                    R_BackGlobalVar._USER_ID = ""
                    ' Together with the _USER_ID line above, these defaults reset the shared
                    ' R_BackGlobalVar fields on each request that carries the internal header, so
                    ' values from an earlier request are not reused. For example, a request
                    ' without CHUNK_SIZE gets 128 * 1024 = 131072. Requests without the header
                    ' leave the previous values in place.
                    R_BackGlobalVar._PROGRAM_ID = ""
                    R_BackGlobalVar._COMPANY_ID = ""
                    R_BackGlobalVar._AUTO_INCREMENT_IsAutoIncrement = False
                    R_BackGlobalVar._AUTO_INCREMENT_KeyGUID = ""
                    R_BackGlobalVar._CULTURE_MENU = 1
                    R_BackGlobalVar._CHUNK_SIZE = 128 * 1024
                    ' Each key is copied in its own Try, so a missing or unconvertible value
                    ' leaves only that field at its default while the other keys are still read.
                    Try
                        R_BackGlobalVar._USER_ID = CType(_GetInternalContext("USER_ID"), String)
                    Catch ex As Exception
                    End Try
                    Try
                        R_BackGlobalVar._PROGRAM_ID = CType(_GetInternalContext("PROGRAM_ID"), String)
                    Catch ex As Exception
                    End Try
                    Try
                        R_BackGlobalVar._COMPANY_ID = CType(_GetInternalContext("COMPANY_ID"), String)
                    Catch ex As Exception
                    End Try
                    Try
                        R_BackGlobalVar._AUTO_INCREMENT_IsAutoIncrement = CType(_GetInternalContext("AUTO_INCREMENT_IsAutoIncrement"), Boolean)
                    Catch ex As Exception
                    End Try
                    Try
                        R_BackGlobalVar._AUTO_INCREMENT_KeyGUID = CType(_GetInternalContext("AUTO_INCREMENT_KeyGUID"), String)
                    Catch ex As Exception
                    End Try
                    Try
                        R_BackGlobalVar._CULTURE_MENU = CType(_GetInternalContext("CULTURE_MENU"), String)
                    Catch ex As Exception
                    End Try
                    Try
                        R_BackGlobalVar._CHUNK_SIZE = CType(_GetInternalContext("CHUNK_SIZE"), Integer)
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                    ' The rethrow reaches the outer handler, which logs and records the error; the
                    ' custom and streaming headers are then not read.
                    Throw ex
                End Try
            End If

            ' The custom header is independent of the internal one. Its dictionary goes to
            ' R_SetContext, and BeforeSendReply later returns R_GetContext to the client.
            headerIndex = request.Headers.FindHeader(eContextType.R_CustomContext.ToString, String.Empty)

            If Not headerIndex = -1 Then
                Dim dicClient As Dictionary(Of String, Object)
                dicClient = request.Headers.GetHeader(Of Dictionary(Of String, Object))(headerIndex)

                Call R_SetContext(dicClient)
            End If

            ' The streaming header's dictionary is handed to R_SetStreamingContext and, unlike the
            ' custom context, is not added to the reply.
            headerIndex = request.Headers.FindHeader(eContextType.R_StreamingContext.ToString, String.Empty)

            If Not headerIndex = -1 Then
                Dim dicClient As Dictionary(Of String, Object)
                dicClient = request.Headers.GetHeader(Of Dictionary(Of String, Object))(headerIndex)

                Call R_SetStreamingContext(dicClient)
            End If

        Catch ex As Exception
            loException.Add(ex)
            R_ContextLogger.Log.Error(ex)
        End Try

        ' Throws only if an exception was added above; otherwise the request goes on to the
        ' operation.
        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return Nothing
    End Function

    ''' <summary>
    ''' Adds the server context and the custom context to the reply as headers under their
    ''' eContextType names with an empty namespace. Each is added only when its getter, cast to a
    ''' Dictionary, is not Nothing, so the client receives whatever the operation left there.
    ''' </summary>
    Public Sub BeforeSendReply(ByRef reply As System.ServiceModel.Channels.Message, ByVal correlationState As Object) Implements System.ServiceModel.Dispatcher.IDispatchMessageInspector.BeforeSendReply

        If _GetServerContext() IsNot Nothing Then
            reply.Headers.Add(MessageHeader.CreateHeader(eContextType.R_ServerContext.ToString, String.Empty, CType(_GetServerContext(), Dictionary(Of String, Object))))
        End If

        If CType(R_GetContext(), Dictionary(Of String, Object)) IsNot Nothing Then
            reply.Headers.Add(MessageHeader.CreateHeader(eContextType.R_CustomContext.ToString, String.Empty, CType(R_GetContext(), Dictionary(Of String, Object))))
        End If

    End Sub

End Class
