Imports R_BackEnd
Imports BPI00100Back
Imports BPI00100Common
Imports R_Common
Imports System.ServiceModel.Channels

''' <summary>
''' Streaming endpoints of the e-form inquiry (BPI00100): the property and e-form type combos and the
''' inquiry. Each call reads its inputs from the streaming context and returns the rows as a chunked
''' message.
''' </summary>
Public Class BPI00100StreamingService
    Implements IBPI00100StreamingService

    ''' <summary>
    ''' Only company and user are set on loParam. The other BPI00100DTO fields keep their defaults
    ''' for this query.
    ''' </summary>
    Public Function GetCmbProperty() As Message Implements IBPI00100StreamingService.GetCmbProperty
        Dim loParam As New BPI00100DTO()
        loParam.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
        loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
        Return Reply(Function(loCls) loCls.GetCmbProperty(loParam), "GetCmbProperty")
    End Function

    ''' <summary>
    ''' The e-form types are filtered by property alone.
    ''' </summary>
    Public Function GetCmbEFormType() As Message Implements IBPI00100StreamingService.GetCmbEFormType
        Dim loParam As New BPI00100DTO()
        loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
        Return Reply(Function(loCls) loCls.GetCmbEFormType(loParam), "GetCmbEFormType")
    End Function

    ''' <summary>
    ''' All context reads and conversions run here, before Reply, so a failing conversion (CBool on
    ''' a text such as "abc") throws outside Reply's Try and is not collected. CBool of a key that
    ''' was not set gives False, so an unset flag counts as unchecked.
    ''' </summary>
    Public Function GenerateInquiry() As Message Implements IBPI00100StreamingService.GenerateInquiry
        Dim loParam As New BPI00100DTO()
        With loParam
            .CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            .LALL_EFORM = CBool(R_Utility.R_GetStreamingContext("LALL_EFORM"))
            .CTRANSACTION_CODE = CStr(R_Utility.R_GetStreamingContext("CTRANSACTION_CODE"))
            .CPERIOD_FROM = CStr(R_Utility.R_GetStreamingContext("CPERIOD_FROM"))
            .CPERIOD_TO = CStr(R_Utility.R_GetStreamingContext("CPERIOD_TO"))
            .LDRAFT = CBool(R_Utility.R_GetStreamingContext("LDRAFT"))
            .LOPEN = CBool(R_Utility.R_GetStreamingContext("LOPEN"))
            .LINPROGRESS = CBool(R_Utility.R_GetStreamingContext("LINPROGRESS"))
            .LAPPROVED = CBool(R_Utility.R_GetStreamingContext("LAPPROVED"))
            .LCLOSED = CBool(R_Utility.R_GetStreamingContext("LCLOSED"))
            .LREJECTED = CBool(R_Utility.R_GetStreamingContext("LREJECTED"))
            .LCANCELLED = CBool(R_Utility.R_GetStreamingContext("LCANCELLED"))
            .LWORK_OPEN = CBool(R_Utility.R_GetStreamingContext("LWORK_OPEN"))
            .LWORK_INPROGRESS = CBool(R_Utility.R_GetStreamingContext("LWORK_INPROGRESS"))
            .LWORK_CLOSED = CBool(R_Utility.R_GetStreamingContext("LWORK_CLOSED"))
            .CLANGUAGE_ID = CStr(R_Utility.R_GetStreamingContext("CLANGUAGE_ID"))
            .LENABLE_EFORM_PERIOD = CBool(R_Utility.R_GetStreamingContext("LENABLE_EFORM_PERIOD"))
        End With
        ' The lambda captures loParam and runs inside Reply, so errors from GenerateInquiry are
        ' collected there.
        Return Reply(Function(loCls) loCls.GenerateInquiry(loParam), "GenerateInquiry")
    End Function

    ''' <summary>
    ''' Runs the back call; its error goes to the client as the service fault.
    ''' </summary>
    Private Function Reply(ByVal poCall As Func(Of BPI00100CLS, List(Of BPI00100StreamDTO)), ByVal pcName As String) As Message
        ' Each call gets a new BPI00100CLS. If the back call returns Nothing without throwing, no
        ' message is written and Nothing goes back to the client instead of an empty stream.
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Dim loResult As List(Of BPI00100StreamDTO)

        Try
            loResult = poCall(New BPI00100CLS())
            If loResult IsNot Nothing Then
                ' The rows are cut into chunks of R_BackGlobalVar.CHUNK_SIZE, and pcName, the
                ' operation's name, becomes the message name.
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(loResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), pcName)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Only a caught exception stops the return. A Nothing list with no error passes through to
        ' the return as a Nothing message.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

End Class
