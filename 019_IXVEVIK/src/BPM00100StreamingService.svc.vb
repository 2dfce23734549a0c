' Streams BPM00100 lists to the client: property lists, user and language combo data,
' property-user assignments and an activity validity check. Each method reads its inputs from the
' streaming context and calls either BPM00100CLS or BPM00100UserAssignmentCLS. The returned list
' is chunked by R_BackGlobalVar.CHUNK_SIZE into a WCF Message named after the operation. Errors
' are gathered in an R_Exception and raised as a service fault after the Try block. A Nothing
' result with no error yields a Nothing message.
Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00100Back
Imports BPM00100Common
Imports R_Common
Imports System.ServiceModel.Channels

Public Class BPM00100StreamingService
    Implements IBPM00100StreamingService

    ''' <summary>
    ''' Fills company, user and three status flags into the DTO before asking BPM00100CLS for the
    ''' property list.
    ''' </summary>
    Public Function GET_PROPERTY_LIST() As System.ServiceModel.Channels.Message Implements IBPM00100StreamingService.GET_PROPERTY_LIST
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPM00100Back.BPM00100DTO()

        Try
            loParam.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            ' CBool turns a Nothing value into False and the strings "True" or "False" into the
            ' matching Boolean. Text it cannot convert throws, and that exception is collected in
            ' the Catch below.
            loParam.LNEW = CBool(R_Utility.R_GetStreamingContext("LNEW"))
            loParam.LACTIVE = CBool(R_Utility.R_GetStreamingContext("LACTIVE"))
            loParam.LINACTIVE = CBool(R_Utility.R_GetStreamingContext("LINACTIVE"))
            loResult = loClass.GET_PROPERTY_LIST(loParam)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GET_PROPERTY_LIST")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function

    ''' <summary>
    ''' This method uses the user-assignment class, which takes the property id as a plain string
    ''' instead of a DTO.
    ''' </summary>
    Public Function GetCmbUser() As System.ServiceModel.Channels.Message Implements IBPM00100StreamingService.GetCmbUser
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing

        Try
            Dim lc_CPROPERTY_ID As String = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            ' The string read from the context is passed as is, with no check for an empty or
            ' missing value before the back-end call.
            loResult = loClass.GetCmbUser(lc_CPROPERTY_ID)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbUser")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function

    ''' <summary>
    ''' Lists the user assignments for one property. The key, back-end class and chunking are the
    ''' same as in GetCmbUser.
    ''' </summary>
    Public Function GetList_BPM_PROPERTY_USER() As System.ServiceModel.Channels.Message Implements IBPM00100StreamingService.GetList_BPM_PROPERTY_USER
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing

        Try
            Dim lc_CPROPERTY_ID As String = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loResult = loClass.GetList_BPM_PROPERTY_USER(lc_CPROPERTY_ID)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetList_BPM_PROPERTY_USER")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function

    ''' <summary>
    ''' Only the language id is read from the context. The back end uses it to build the language
    ''' combo list.
    ''' </summary>
    Public Function GetCmbLanguage() As System.ServiceModel.Channels.Message Implements IBPM00100StreamingService.GetCmbLanguage
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPM00100Back.BPM00100DTO()

        Try
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loResult = loClass.GetCmbLanguage(loParam)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbLanguage")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function

    ''' <summary>
    ''' The company id and action code are read as separate strings and passed positionally, so
    ''' their order must match the back-end signature.
    ''' </summary>
    Public Function Check_RSP_ACTIVITY_VALIDITY() As System.ServiceModel.Channels.Message Implements IBPM00100StreamingService.Check_RSP_ACTIVITY_VALIDITY
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing

        Try
            Dim lc_CCOMPANY_ID As String = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
            Dim lc_CACTION As String = CStr(R_Utility.R_GetStreamingContext("CACTION"))
            ' The validity result comes back as a list of stream DTOs and is streamed like any
            ' other list, even though it is a check.
            loResult = loClass.Check_RSP_ACTIVITY_VALIDITY(lc_CCOMPANY_ID, lc_CACTION)

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "Check_RSP_ACTIVITY_VALIDITY")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function

    ''' <summary>
    ''' Reads nothing from the streaming context. It streams whatever full user list the
    ''' user-assignment class returns.
    ''' </summary>
    Public Function GetAllUserforLinQ() As System.ServiceModel.Channels.Message Implements IBPM00100StreamingService.GetAllUserforLinQ
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()
        Dim loResult As List(Of BPM00100StreamDTO)
        Dim goReturn As System.ServiceModel.Channels.Message = Nothing

        Try
            loResult = loClass.GetAllUserforLinQ()

            If loResult IsNot Nothing Then
                goReturn = R_StreamUtility(Of Byte()).WriteToMessage(loResult.R_GetChunkData(R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetAllUserforLinQ")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return goReturn
    End Function
End Class
