Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM04300Back
Imports GSM04300Common

''' <summary>
''' Products of GSM04300 (GSM04300Service/GSM04300RegularService/GSM04300RegularService.svc): each
''' call builds its own GSM04300Cls and hands its errors on as FaultException(Of R_ServiceExceptions).
''' </summary>
Public Class GSM04300RegularService
    Implements IGSM04300RegularService

    Private Shared Function Run(Of T)(ByVal poCall As Func(Of GSM04300Cls, T)) As T
        Dim loEx As New R_Exception
        Dim loRtn As T = Nothing
        Try
            loRtn = poCall(New GSM04300Cls())
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_GetRecord(ByVal poEntity As GSM04300ConDTO) As GSM04300ConDTO Implements IGSM04300RegularService.Svc_R_GetRecord
        Return Run(Function(x) x.R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(ByVal poEntity As GSM04300ConDTO, ByVal poCRUDMode As eCRUDMode) As GSM04300ConDTO Implements IGSM04300RegularService.Svc_R_Save
        Return Run(Function(x) x.R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(ByVal poEntity As GSM04300ConDTO) Implements IGSM04300RegularService.Svc_R_Delete
        Run(Function(x)
                x.R_Delete(poEntity)
                Return True
            End Function)
    End Sub

    Public Function GetCurrency(ByVal poParam As GSM04300DTO) As GSM04300DTO Implements IGSM04300RegularService.GetCurrency
        Return Run(Function(x) x.GetCurrency(poParam))
    End Function

    Public Function Deactivate(ByVal poParam As GSM04300DTO) As Object Implements IGSM04300RegularService.Deactivate
        Return Run(Function(x)
                       x.Deactivate(poParam)
                       Return CObj(Nothing)
                   End Function)
    End Function

    Public Function CheckEnabledPrdctName(ByVal poParam As GSM04300DTO) As GSM04300DTO Implements IGSM04300RegularService.CheckEnabledPrdctName
        Return Run(Function(x) x.CheckEnabledPrdctName(poParam))
    End Function

    Public Function CheckEnabledRpclmntCost(ByVal poParam As GSM04300DTO) As Integer Implements IGSM04300RegularService.CheckEnabledRpclmntCost
        Return Run(Function(x) x.CheckEnabledRpclmntCost(poParam))
    End Function

    Public Function AddSRReqMaster(ByVal poParam As GSM04300DTO) As Object Implements IGSM04300RegularService.AddSRReqMaster
        Return Run(Function(x)
                       x.AddSRReqMaster(poParam)
                       Return CObj(Nothing)
                   End Function)
    End Function

    Public Function AddPJReqMaster(ByVal poParam As GSM04300DTO) As Object Implements IGSM04300RegularService.AddPJReqMaster
        Return Run(Function(x)
                       x.AddPJReqMaster(poParam)
                       Return CObj(Nothing)
                   End Function)
    End Function

    Public Function PrdctIdLostFocus(ByVal poParam As GSM04300DTO) As GSM04300DTO Implements IGSM04300RegularService.PrdctIdLostFocus
        Return Run(Function(x) x.PrdctIdLostFocus(poParam))
    End Function

    Public Function CheckJournalGroup(ByVal poParam As GSM04300DTO) As Integer Implements IGSM04300RegularService.CheckJournalGroup
        Return Run(Function(x) x.CheckJournalGroup(poParam))
    End Function
End Class

''' <summary>
''' Streamed lists of GSM04300: reads the streaming context the screen set and writes the rows of
''' GSM04300Cls back in chunks.
''' </summary>
Public Class GSM04300StreamingService
    Implements IGSM04300StreamingService

    Private Shared Function Ctx(ByVal pcKey As String) As String
        Return CType(R_Utility.R_GetStreamingContext(pcKey), String)
    End Function

    Private Shared Function Stream(Of T)(ByVal pcName As String, ByVal poList As Func(Of List(Of T))) As Message
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of T)(poList(), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), pcName)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    Public Function GetHeaderDataList() As Message Implements IGSM04300StreamingService.GetHeaderDataList
        Return Stream("GetHeaderDataList", Function() New GSM04300Cls().GetHeaderDataList(Ctx("cCompanyId")))
    End Function

    Public Function GetJrnCat() As Message Implements IGSM04300StreamingService.GetJrnCat
        Return Stream("GetJrnCat", Function() New GSM04300Cls().GetJrnCat(Ctx("cCompanyId")))
    End Function

    Public Function GetDataReport() As Message Implements IGSM04300StreamingService.GetDataReport
        Return Stream("GetDataReport", Function() New GSM04300Cls().GetDataReport(Ctx("cCompanyId"), Ctx("cJrnGrpCode"), Ctx("cFrCode"), Ctx("cToCode"),
                                                                                   CInt(R_Utility.R_GetStreamingContext("iwInactive")), Ctx("cLanguageId")))
    End Function
End Class
