' Serves the report and its combo and lookup data as streamed WCF messages. Each operation takes
' no arguments: it reads its filters from the streaming context, copies them into a parameter DTO
' or string, and asks a new BPR00100CLS for a list. The list is cut into byte chunks of
' R_BackGlobalVar.CHUNK_SIZE and written into a message named after the operation. Any error is
' collected inside the Try and raised only after it ends. No state is shared between calls, so the
' client must put every key an operation reads into the streaming context before calling it.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPR00100Back
Imports BPR00100Common

Public Class BPR00100StreamingService
    Implements IBPR00100StreamingService

    ''' <summary>
    ''' Returns the eForm type combo for one property, taking only CPROPERTY_ID from the streaming
    ''' context; the other combo operations below follow the same steps.
    ''' </summary>
    Public Function GetCmbEFormType() As Channels.Message Implements IBPR00100StreamingService.GetCmbEFormType
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loPar As New BPR00100DTO

        Try
            ' The key must be set by the client on the streaming context; it is the only input,
            ' since the contract method has no parameters.
            loPar.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))

            loRtn = loCls.GetCmbEFormType(loPar)
            ' When the back end returns Nothing, no message is built and the method returns
            ' Nothing without raising an error, so callers must handle an empty reply.
            If loRtn IsNot Nothing Then

                ' The whole list is serialized up front and split into pieces of the global chunk
                ' size, so a large result becomes several byte arrays rather than one.
                lcRtn = R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                ' The name given here labels the message written from the chunks; every operation
                ' in this class passes its own method name.
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "GetCmbEFormType")
            End If

        Catch ex As Exception
            ' The exception is only collected, not rethrown, so the method always reaches the
            ' conversion step below.
            loEx.Add(ex)
        End Try

        ' This sits outside the Try so that an error collected from any step above is raised to
        ' the client after the Try finishes, and before the message is returned.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        ' Holds either the built message or Nothing, as decided by the null check above.
        Return loMsg
    End Function

    ''' <summary>
    ''' Builds the property combo from the company and user ids, so the list can differ per user
    ''' within the same company.
    ''' </summary>
    Public Function GetCmbProperty() As Channels.Message Implements IBPR00100StreamingService.GetCmbProperty
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loPar As New BPR00100DTO

        Try
            loPar.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
            loPar.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))

            loRtn = loCls.GetCmbProperty(loPar)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "GetCmbProperty")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Reads the same single key as the eForm type combo and returns unit types for that property.
    ''' </summary>
    Public Function GetCmbUnitType() As Channels.Message Implements IBPR00100StreamingService.GetCmbUnitType
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loPar As New BPR00100DTO

        Try
            loPar.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))

            loRtn = loCls.GetCmbUnitType(loPar)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "GetCmbUnitType")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Collects the full report filter from the streaming context: property and period range,
    ''' report type, eForm and unit selection, tenant, one flag per status, language, reference
    ''' number and user.
    ''' </summary>
    Public Function getReport() As Channels.Message Implements IBPR00100StreamingService.getReport
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loTempDicParam As New BPR00100DTO

        Try
            loTempDicParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loTempDicParam.CPERIOD_FROM = CStr(R_Utility.R_GetStreamingContext("CPERIOD_FROM"))
            loTempDicParam.CPERIOD_TO = CStr(R_Utility.R_GetStreamingContext("CPERIOD_TO"))
            loTempDicParam.CREPORT_TYPE = CStr(R_Utility.R_GetStreamingContext("CREPORT_TYPE"))
            ' CBool throws if the stored value is text that cannot be read as a Boolean; that
            ' error is collected in the Catch and reported like any back-end failure.
            loTempDicParam.LALL_EFORM = CBool(R_Utility.R_GetStreamingContext("LALL_EFORM"))
            loTempDicParam.CTRANSACTION_CODE = CStr(R_Utility.R_GetStreamingContext("CTRANSACTION_CODE"))
            loTempDicParam.LALL_UNIT = CBool(R_Utility.R_GetStreamingContext("LALL_UNIT"))
            loTempDicParam.CUNIT_TYPE = CStr(R_Utility.R_GetStreamingContext("CUNIT_TYPE"))
            loTempDicParam.CTENANT_ID = CStr(R_Utility.R_GetStreamingContext("CTENANT_ID"))
            ' Each status flag from LDRAFT through LCANCELLED is read separately, so the client
            ' must supply all seven for the back end to see the status selection it intends.
            loTempDicParam.LDRAFT = CBool(R_Utility.R_GetStreamingContext("LDRAFT"))
            loTempDicParam.LOPEN = CBool(R_Utility.R_GetStreamingContext("LOPEN"))
            loTempDicParam.LINPROGRESS = CBool(R_Utility.R_GetStreamingContext("LINPROGRESS"))
            loTempDicParam.LAPPROVED = CBool(R_Utility.R_GetStreamingContext("LAPPROVED"))
            loTempDicParam.LCLOSED = CBool(R_Utility.R_GetStreamingContext("LCLOSED"))
            loTempDicParam.LREJECTED = CBool(R_Utility.R_GetStreamingContext("LREJECTED"))
            loTempDicParam.LCANCELLED = CBool(R_Utility.R_GetStreamingContext("LCANCELLED"))
            loTempDicParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loTempDicParam.CREFERENCE_NO = CStr(R_Utility.R_GetStreamingContext("CREFERENCE_NO"))
            loTempDicParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))

            ' All the filters travel in this one DTO; the back end returns rows of
            ' BPR00100CommonDTO rather than the combo DTO used above.
            loRtn = loCls.getReport(loTempDicParam)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of BPR00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "getReport")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Reads property, transaction code, language, reference number and user, the same five keys as
    ''' getSubReport2, and streams rows for one reference.
    ''' </summary>
    Public Function getSubReport() As Channels.Message Implements IBPR00100StreamingService.getSubReport
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loPar As New BPR00100DTO

        Try
            loPar.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loPar.CTRANSACTION_CODE = CStr(R_Utility.R_GetStreamingContext("CTRANSACTION_CODE"))
            loPar.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loPar.CREFERENCE_NO = CStr(R_Utility.R_GetStreamingContext("CREFERENCE_NO"))
            loPar.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))

            loRtn = loCls.getSubReport(loPar)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of BPR00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "getSubReport")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Narrows the eForm lookup by property and transaction code, both taken from the streaming
    ''' context.
    ''' </summary>
    Public Function geteFormLookupList() As Channels.Message Implements IBPR00100StreamingService.geteFormLookupList
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loPar As New BPR00100DTO

        Try
            loPar.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loPar.CTRANSACTION_CODE = CStr(R_Utility.R_GetStreamingContext("CTRANSACTION_CODE"))

            loRtn = loCls.geteFormLookupList(loPar)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of BPR00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "geteFormLookupList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Unlike the operations above, it passes the property id to the back end as a plain string
    ''' instead of inside a DTO.
    ''' </summary>
    Public Function getTenantLookupList() As Channels.Message Implements IBPR00100StreamingService.getTenantLookupList
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim lcPropertyId As String

        Try
            lcPropertyId = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))

            loRtn = loCls.getTenantLookupList(lcPropertyId)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of BPR00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "getTenantLookupList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Mirrors the tenant lookup: one property id string in, a chunked list of rows out.
    ''' </summary>
    Public Function getUnitLookupList() As Channels.Message Implements IBPR00100StreamingService.getUnitLookupList
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim lcPropertyId As String

        Try
            lcPropertyId = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))

            loRtn = loCls.getUnitLookupList(lcPropertyId)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of BPR00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "getUnitLookupList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

    ''' <summary>
    ''' Takes the same inputs as getSubReport and calls a separate back-end method, streaming its
    ''' rows under its own message name.
    ''' </summary>
    Public Function getSubReport2() As Channels.Message Implements IBPR00100StreamingService.getSubReport2
        Dim lcRtn As List(Of Byte())
        Dim loMsg As Channels.Message = Nothing
        Dim loRtn As List(Of BPR00100CommonDTO)
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loPar As New BPR00100DTO

        Try
            loPar.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loPar.CTRANSACTION_CODE = CStr(R_Utility.R_GetStreamingContext("CTRANSACTION_CODE"))
            loPar.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loPar.CREFERENCE_NO = CStr(R_Utility.R_GetStreamingContext("CREFERENCE_NO"))
            loPar.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))

            loRtn = loCls.getSubReport2(loPar)
            If loRtn IsNot Nothing Then

                lcRtn = R_Utility.R_GetChunkData(Of BPR00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE)

                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(lcRtn.AsEnumerable, "getSubReport2")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' The same deferred raise as the other operations, so a failure in getSubReport2 never
        ' returns a partial message.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
End Class
