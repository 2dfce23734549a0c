Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BIMASAKTI_LookUpBack
Imports NorroFen

''' <summary>
''' The unit lookup and the geography combos, streamed; the filters come in the streaming context
''' (CPROPERTY_ID, CTENANT_ID; CCODE, CLANG_ID, LWITH_CHILD).
''' </summary>
Public Class BIMASAKTI_LookUpStreamingService
    Implements IBIMASAKTI_LookUpStreamingService

    ''' <summary>
    ''' CStr of a key the client did not set gives Nothing, and that is what reaches getLookUpUnit.
    ''' The rows are cut into chunks of R_BackGlobalVar.CHUNK_SIZE, and the message name matches the
    ''' operation.
    ''' </summary>
    Public Function getLookUpUnit() As Message Implements IBIMASAKTI_LookUpStreamingService.getLookUpUnit
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            Dim loRtn As List(Of LookUpUnitListDTO) = New BIMASAKTI_LookUpCls().getLookUpUnit(CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID")), CStr(R_Utility.R_GetStreamingContext("CTENANT_ID")))
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of LookUpUnitListDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getLookUpUnit")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Throws when an exception was caught above, so loMsg is returned only after a successful
        ' write.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    Public Function RFT_GET_GSB_GEOGRAPHY_INFO() As Message Implements IBIMASAKTI_LookUpStreamingService.RFT_GET_GSB_GEOGRAPHY_INFO
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            ' Reads the three keys that Common.RFT_GET_GSB_GEOGRAPHY_INFO sets on the client side.
            ' A missing LWITH_CHILD counts as False.
            Dim loRtn As List(Of RFT_GET_GSB_GEOGRAPHY_INFODTO) = New BIMASAKTI_LookUpCls().getGeography(CStr(R_Utility.R_GetStreamingContext("CCODE")),
                CStr(R_Utility.R_GetStreamingContext("CLANG_ID")), CBool(If(R_Utility.R_GetStreamingContext("LWITH_CHILD"), False)))
            ' On the client, Common reverses this with R_CombineData over ReadFromMessage, so both
            ' sides must use RFT_GET_GSB_GEOGRAPHY_INFODTO.
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of RFT_GET_GSB_GEOGRAPHY_INFODTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "RFT_GET_GSB_GEOGRAPHY_INFO")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Common catches this as FaultException(Of R_ServiceExceptions) and copies its
        ' Detail.Exceptions into its own R_Exception.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    ''' <summary>
    ''' Empty, so a call has no effect.
    ''' </summary>
    Public Sub Dummy(poPar As List(Of ParameterDTO), poPar1 As List(Of cmbBoxDTO), poPar2 As List(Of LookUpUnitDTO)) Implements IBIMASAKTI_LookUpStreamingService.Dummy
    End Sub
End Class
