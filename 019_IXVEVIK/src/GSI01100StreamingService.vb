Imports R_BackEnd
Imports GSI01100Back
Imports R_Common
Imports System.ServiceModel.Channels

''' <summary>
''' Streaming endpoints of the approval log (GSI01100): the module combo, the log by module and the log
''' of one reference (GSI0110002). Inputs come from the streaming context.
''' </summary>
Public Class GSI01100StreamingService
    Implements IGSI01100StreamingService

    ''' <summary>
    ''' The combo needs only the company and language that Param reads. ServiceCall.R_Stream then
    ''' runs getComboList and streams its rows in chunks under the name "getComboList".
    ''' </summary>
    Public Function getComboList() As Message Implements IGSI01100StreamingService.getComboList
        Dim loParam As GSI01100DTO = Param()
        Return R_Stream(Function() New GSI01100Cls().getComboList(loParam), "getComboList")
    End Function

    ''' <summary>
    ''' loParam is filled before R_Stream is called, so the six context reads below happen outside
    ''' the fault wrapper. Only the back call and the chunking run inside it.
    ''' </summary>
    Public Function getLogByModule() As Message Implements IGSI01100StreamingService.getLogByModule
        Dim loParam As GSI01100DTO = Param()
        With loParam
            .cReferenceNo = R_Ctx("cReferenceNo")
            .cModule = R_Ctx("cModule")
            .cApprovalCode = R_Ctx("cApprovalCode")
            .cUserId = R_Ctx("cUserId")
            .cFromDate = R_Ctx("cFromDate")
            .cToDate = R_Ctx("cToDate")
        End With
        Return R_Stream(Function() New GSI01100Cls().getLogByModule(loParam), "getLogByModule")
    End Function

    ''' <summary>
    ''' Filters by cReferenceNo alone; the other filter fields of the DTO stay unset.
    ''' </summary>
    Public Function getLogByReference() As Message Implements IGSI01100StreamingService.getLogByReference
        Dim loParam As GSI01100DTO = Param()
        loParam.cReferenceNo = R_Ctx("cReferenceNo")
        Return R_Stream(Function() New GSI01100Cls().getLogByReference(loParam), "getLogByReference")
    End Function

    ''' <summary>
    ''' Shared builder for the three calls: each call gets a new DTO with company and language from
    ''' the context.
    ''' </summary>
    Private Shared Function Param() As GSI01100DTO
        Return New GSI01100DTO With {.cCompanyId = R_Ctx("cCompanyId"), .cLangId = R_Ctx("cLangId")}
    End Function

End Class
