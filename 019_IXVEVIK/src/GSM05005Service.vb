Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM05005Back
Imports GSM05005Common

''' <summary>
''' Record service of GSM05005: each call builds its own GSM05005Cls.
''' </summary>
Public Class GSM05005Service
    Implements IGSM05005Service

    ''' <summary>
    ''' Both classes are thin endpoints over GSM05005Cls, and every operation creates a fresh
    ''' GSM05005Cls, so no state is kept between calls. Any exception from the back-end is caught
    ''' into an R_Exception and passed to ConvertAndThrowToServiceExceptionIfErrors after the Try,
    ''' so faults leave through one point. The streaming operation reads its filter from the
    ''' streaming context rather than from arguments and returns the rows as a chunked Message.
    ''' </summary>
    Public Function Svc_R_GetRecord(ByVal poEntity As GSM05005DTO) As GSM05005DTO Implements IGSM05005Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As GSM05005DTO = Nothing
        Try
            loRtn = New GSM05005Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(ByVal poEntity As GSM05005DTO, ByVal poCRUDMode As eCRUDMode) As GSM05005DTO Implements IGSM05005Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As GSM05005DTO = Nothing
        Try
            loRtn = New GSM05005Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(ByVal poEntity As GSM05005DTO) Implements IGSM05005Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New GSM05005Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' Streaming service of GSM05005: the rows of the caller's table with their translations.
''' </summary>
Public Class GSM05005StreamingService
    Implements IGSM05005StreamingService

    Public Function getRefreshData() As Message Implements IGSM05005StreamingService.getRefreshData
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            Dim loPar As New GSM05005DTO
            ' Fourteen context keys are each copied into the GSM05005DTO property of the same
            ' name, so a key added here needs that property and a value set by the caller.
            For Each lcKey In {"cKeyField1", "cKeyField2", "cKeyField3", "cKeyField4", "cKeyField5", "cKeyValue1", "cKeyValue2", "cKeyValue3",
                               "cKeyValue4", "cKeyValue5", "cCodeFields", "cDescField", "cTableName", "cForeignLanguage"}
                ' The property is found by name through reflection. A key with no matching
                ' property makes GetProperty return Nothing, and the SetValue call then throws,
                ' which ends up in loEx.
                GetType(GSM05005DTO).GetProperty(lcKey).SetValue(loPar, CType(R_Utility.R_GetStreamingContext(lcKey), String))
            Next
            Dim loList = New GSM05005Cls().getRefreshData(loPar)
            ' The list is cut into Byte() chunks of CHUNK_SIZE, and the message is named with the
            ' operation's own name.
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of GSM05005StreamDTO)(loList, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getRefreshData")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function
End Class
