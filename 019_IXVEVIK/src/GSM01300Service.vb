Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM01300Back
Imports GSB01010Back

''' <summary>
''' Record service of GSM01300; each call builds a new GSM01300Cls inside ServiceCall.R_Call.
''' </summary>
Public Class GSM01300Service
    Implements IGSM01300Service

    Public Function Svc_R_GetRecord(poEntity As GSM01300DTO) As GSM01300DTO Implements IGSM01300Service.Svc_R_GetRecord
        Return R_Call(Function() New GSM01300Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(poEntity As GSM01300DTO, poCRUDMode As eCRUDMode) As GSM01300DTO Implements IGSM01300Service.Svc_R_Save
        Return R_Call(Function() New GSM01300Cls().R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(poEntity As GSM01300DTO) Implements IGSM01300Service.Svc_R_Delete
        R_Call(Sub() Call New GSM01300Cls().R_Delete(poEntity))
    End Sub
End Class

''' <summary>
''' The company is the caller's (R_BackGlobalVar.COMPANY_ID, read by the host from the context).
''' </summary>
Public Class GSM01300StreamingService
    Implements IGSM01300StreamingService

    ''' <summary>
    ''' getCoaType, getBsIs and getDbCr each depend only on the language id read from cLangId.
    ''' </summary>
    Public Function getCoaType() As Message Implements IGSM01300StreamingService.getCoaType
        Return R_Stream(Function() New GSM01300Cls().getCoaType(R_Ctx("cLangId")), "getCoaType")
    End Function

    Public Function getBsIs() As Message Implements IGSM01300StreamingService.getBsIs
        Return R_Stream(Function() New GSM01300Cls().getBsIs(R_Ctx("cLangId")), "getBsIs")
    End Function

    Public Function getDbCr() As Message Implements IGSM01300StreamingService.getDbCr
        Return R_Stream(Function() New GSM01300Cls().getDbCr(R_Ctx("cLangId")), "getDbCr")
    End Function

    ''' <summary>
    ''' The first argument is Nothing here and in both property lists below; only the account type
    ''' comes from the context.
    ''' </summary>
    Public Function getCoaList() As Message Implements IGSM01300StreamingService.getCoaList
        Return R_Stream(Function() New GSM01300Cls().getCoaList(Nothing, R_Ctx("cGlAccountTp")), "getCoaList")
    End Function

    ''' <summary>
    ''' The available and selected lists make the same call for the same cGlAccountNo. They differ
    ''' only in the last argument: False here, True in getSelectedList.
    ''' </summary>
    Public Function getAvailableList() As Message Implements IGSM01300StreamingService.getAvailableList
        Return R_Stream(Function() New GSM01300Cls().getPropertyList(Nothing, R_Ctx("cGlAccountNo"), False), "getAvailableList")
    End Function

    Public Function getSelectedList() As Message Implements IGSM01300StreamingService.getSelectedList
        Return R_Stream(Function() New GSM01300Cls().getPropertyList(Nothing, R_Ctx("cGlAccountNo"), True), "getSelectedList")
    End Function

    ''' <summary>
    ''' Each flag is read raw, converted with CInt and compared with 1, so only a value that
    ''' converts to exactly 1 sets it. For example, "1" gives True, "0" or 2 gives False, and a
    ''' missing value gives 0 and therefore False. nSortBy goes through CDec, so "2" becomes 2D. All
    ''' reads run inside the lambda, so a value that cannot convert becomes a service fault.
    ''' </summary>
    Public Function getReport() As Message Implements IGSM01300StreamingService.getReport
        Return R_Stream(Function() New GSM01300Cls().getReport(New GSM01300DTO With {
            .cGlAccountTp = R_Ctx("cGlAccountTp"), .cFrAcno = R_Ctx("cFrAcno"), .cToAcno = R_Ctx("cToAcno"),
            .lCGlAccountBS = CInt(R_Utility.R_GetStreamingContext("lCGlAccountBS")) = 1, .lCGlAccountIS = CInt(R_Utility.R_GetStreamingContext("lCGlAccountIS")) = 1,
            .nSortBy = CDec(R_Utility.R_GetStreamingContext("nSortBy")), .lPrtAsgn = CInt(R_Utility.R_GetStreamingContext("lPrtAsgn")) = 1,
            .lPrtByprop = CInt(R_Utility.R_GetStreamingContext("lPrtByprop")) = 1}), "getReport")
    End Function
End Class

''' <summary>
''' Validation and synchronization of GSB01010, hosted in this file. ValidateProperty returns the
''' String from GSB01010Cls unchanged.
''' </summary>
Public Class GSB01010Service
    Implements IGSB01010Service

    Public Function ValidateProperty(pcCompId As String) As String Implements IGSB01010Service.ValidateProperty
        Return R_Call(Function() New GSB01010Cls().ValidateProperty(pcCompId))
    End Function

    Public Sub SynchronizeProcess(poParam As GSB01010DTO) Implements IGSB01010Service.SynchronizeProcess
        R_Call(Sub() Call New GSB01010Cls().SynchronizeProcess(poParam))
    End Sub
End Class

Public Class GSB01010StreamingService
    Implements IGSB01010StreamingService

    Public Function GetCmbDataCode() As Message Implements IGSB01010StreamingService.GetCmbDataCode
        ' The data-code combo is read for the company stored under the key CCOMPANY_ID.
        Return R_Stream(Function() New GSB01010Cls().GetCmbDataCode(R_Ctx("CCOMPANY_ID")), "GetCmbDataCode")
    End Function
End Class
