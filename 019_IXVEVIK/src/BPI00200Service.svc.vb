' Serves the BPI00200 streaming operations. Each method reads its inputs by key from the streaming
' context into a fresh BPI00200DTO and calls the same-named method on a new BPI00200CLS. It then
' splits the returned list into chunks of R_BackGlobalVar.CHUNK_SIZE and wraps them in a WCF
' Message. Nothing is shared between calls. Any exception is collected in an R_Exception and
' rethrown as a service exception only after the Try block, so the caller gets either a complete
' message or a fault.
Imports System.ServiceModel
Imports R_BackEnd
Imports BPI00200Back
Imports BPI00200Common
Imports R_Common
Imports System.ServiceModel.Channels

Public Class BPI00200StreamingService
    Implements IBPI00200StreamingService

    ''' <summary>
    ''' Builds the inquiry filter from four context keys (property, filter field, filter value,
    ''' language). The client must have put all four into the streaming context under exactly these
    ''' names.
    ''' </summary>
    Public Function GenerateInquiry() As System.ServiceModel.Channels.Message Implements IBPI00200StreamingService.GenerateInquiry
        Dim lcEx As New R_Exception
        Dim loClass As New BPI00200Back.BPI00200CLS()
        Dim loResult As List(Of BPI00200StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPI00200Back.BPI00200DTO()

        Try
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CFILTER_BY = CStr(R_Utility.R_GetStreamingContext("CFILTER_BY"))
            loParam.CFILTER_VALUE = CStr(R_Utility.R_GetStreamingContext("CFILTER_VALUE"))
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loResult = loClass.GenerateInquiry(loParam)

            If loResult IsNot Nothing Then
                ' R_GetChunkData cuts the result list into CHUNK_SIZE pieces, and WriteToMessage
                ' streams them together with the operation name. When the back end returns
                ' Nothing, this is skipped and goReturn stays Nothing.
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GenerateInquiry")
            End If

        Catch ex As Exception
            ' Exceptions are stored here instead of thrown, so the one throw point below turns
            ' them into a service fault.
            lcEx.Add(ex)
        End Try

        ' This throws only when something was added above. Otherwise the method falls through and
        ' returns the message, or Nothing.
        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn

    End Function

    ''' <summary>
    ''' Unlike the other methods here, this one keys on company and user rather than on property.
    ''' </summary>
    Public Function GetCmbProperty() As System.ServiceModel.Channels.Message Implements IBPI00200StreamingService.GetCmbProperty
        Dim lcEx As New R_Exception
        Dim loClass As New BPI00200Back.BPI00200CLS()
        Dim loResult As List(Of BPI00200StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPI00200Back.BPI00200DTO()

        Try
            loParam.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loResult = loClass.GetCmbProperty(loParam)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbProperty")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn

    End Function

    ''' <summary>
    ''' Needs only the property id from the context. Otherwise it follows the same read, call and
    ''' chunk path as GenerateInquiry.
    ''' </summary>
    Public Function GetCmbTransactionType() As System.ServiceModel.Channels.Message Implements IBPI00200StreamingService.GetCmbTransactionType
        Dim lcEx As New R_Exception
        Dim loClass As New BPI00200Back.BPI00200CLS()
        Dim loResult As List(Of BPI00200StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPI00200Back.BPI00200DTO()

        Try
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loResult = loClass.GetCmbTransactionType(loParam)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbTransactionType")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn

    End Function

    ''' <summary>
    ''' The tenant list is also filtered by property id alone, and the result is streamed under the
    ''' name "getTenantList".
    ''' </summary>
    Public Function getTenantList() As System.ServiceModel.Channels.Message Implements IBPI00200StreamingService.getTenantList
        Dim lcEx As New R_Exception
        Dim loClass As New BPI00200Back.BPI00200CLS()
        Dim loResult As List(Of BPI00200StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPI00200Back.BPI00200DTO()

        Try
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loResult = loClass.getTenantList(loParam)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getTenantList")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function

End Class
