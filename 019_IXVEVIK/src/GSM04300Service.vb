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

    ''' <summary>
    ''' The record calls use GSM04300ConDTO, while the helper calls below use GSM04300DTO; both are
    ''' passed to GSM04300Cls unchanged.
    ''' </summary>
    Public Function Svc_R_GetRecord(ByVal poEntity As GSM04300ConDTO) As GSM04300ConDTO Implements IGSM04300RegularService.Svc_R_GetRecord
        Return R_Call(Function() New GSM04300Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(ByVal poEntity As GSM04300ConDTO, ByVal poCRUDMode As eCRUDMode) As GSM04300ConDTO Implements IGSM04300RegularService.Svc_R_Save
        Return R_Call(Function() New GSM04300Cls().R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(ByVal poEntity As GSM04300ConDTO) Implements IGSM04300RegularService.Svc_R_Delete
        R_Call(Sub() Call New GSM04300Cls().R_Delete(poEntity))
    End Sub

    Public Function GetCurrency(ByVal poParam As GSM04300DTO) As GSM04300DTO Implements IGSM04300RegularService.GetCurrency
        Return R_Call(Function() New GSM04300Cls().GetCurrency(poParam))
    End Function

    ''' <summary>
    ''' The contract returns Object, so the call is wrapped in a Function returning CObj(Nothing) to
    ''' use the generic R_Call. The reply is Nothing on success and a fault otherwise.
    ''' </summary>
    Public Function Deactivate(ByVal poParam As GSM04300DTO) As Object Implements IGSM04300RegularService.Deactivate
        Return R_Call(Function()
                          Call New GSM04300Cls().Deactivate(poParam)
                          Return CObj(Nothing)
                      End Function)
    End Function

    Public Function CheckEnabledPrdctName(ByVal poParam As GSM04300DTO) As GSM04300DTO Implements IGSM04300RegularService.CheckEnabledPrdctName
        Return R_Call(Function() New GSM04300Cls().CheckEnabledPrdctName(poParam))
    End Function

    ''' <summary>
    ''' The Integer from CheckEnabledRpclmntCost goes to the caller unchanged.
    ''' </summary>
    Public Function CheckEnabledRpclmntCost(ByVal poParam As GSM04300DTO) As Integer Implements IGSM04300RegularService.CheckEnabledRpclmntCost
        Return R_Call(Function() New GSM04300Cls().CheckEnabledRpclmntCost(poParam))
    End Function

    ''' <summary>
    ''' Uses the same Object-returning wrapper as Deactivate; the reply carries no data, only
    ''' success or a fault.
    ''' </summary>
    Public Function AddSRReqMaster(ByVal poParam As GSM04300DTO) As Object Implements IGSM04300RegularService.AddSRReqMaster
        Return R_Call(Function()
                          Call New GSM04300Cls().AddSRReqMaster(poParam)
                          Return CObj(Nothing)
                      End Function)
    End Function

    ''' <summary>
    ''' Identical in shape to AddSRReqMaster, with AddPJReqMaster as the back call.
    ''' </summary>
    Public Function AddPJReqMaster(ByVal poParam As GSM04300DTO) As Object Implements IGSM04300RegularService.AddPJReqMaster
        Return R_Call(Function()
                          Call New GSM04300Cls().AddPJReqMaster(poParam)
                          Return CObj(Nothing)
                      End Function)
    End Function

    ''' <summary>
    ''' Returns whatever DTO PrdctIdLostFocus gives back; poParam is only its input.
    ''' </summary>
    Public Function PrdctIdLostFocus(ByVal poParam As GSM04300DTO) As GSM04300DTO Implements IGSM04300RegularService.PrdctIdLostFocus
        Return R_Call(Function() New GSM04300Cls().PrdctIdLostFocus(poParam))
    End Function

    ''' <summary>
    ''' CheckJournalGroup's Integer is returned unchanged, or a fault if that call throws.
    ''' </summary>
    Public Function CheckJournalGroup(ByVal poParam As GSM04300DTO) As Integer Implements IGSM04300RegularService.CheckJournalGroup
        Return R_Call(Function() New GSM04300Cls().CheckJournalGroup(poParam))
    End Function
End Class

''' <summary>
''' Streamed lists of GSM04300: reads the streaming context the screen set and writes the rows of
''' GSM04300Cls back in chunks.
''' </summary>
Public Class GSM04300StreamingService
    Implements IGSM04300StreamingService

    ''' <summary>
    ''' The header list and the journal category list each depend only on the company read from
    ''' cCompanyId.
    ''' </summary>
    Public Function GetHeaderDataList() As Message Implements IGSM04300StreamingService.GetHeaderDataList
        Return R_Stream(Function() New GSM04300Cls().GetHeaderDataList(R_Ctx("cCompanyId")), "GetHeaderDataList")
    End Function

    Public Function GetJrnCat() As Message Implements IGSM04300StreamingService.GetJrnCat
        Return R_Stream(Function() New GSM04300Cls().GetJrnCat(R_Ctx("cCompanyId")), "GetJrnCat")
    End Function

    ''' <summary>
    ''' Five string filters are read through R_Ctx, while iwInactive is read raw and converted with
    ''' CInt. A missing value therefore gives 0, and a string such as "1" gives 1. The conversion
    ''' runs inside the lambda, so a value that is not a number becomes a service fault.
    ''' </summary>
    Public Function GetDataReport() As Message Implements IGSM04300StreamingService.GetDataReport
        Return R_Stream(Function() New GSM04300Cls().GetDataReport(R_Ctx("cCompanyId"), R_Ctx("cJrnGrpCode"), R_Ctx("cFrCode"), R_Ctx("cToCode"),
                                                                   CInt(R_Utility.R_GetStreamingContext("iwInactive")), R_Ctx("cLanguageId")), "GetDataReport")
    End Function
End Class
