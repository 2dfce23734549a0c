Imports R_BackEnd
Imports GSI00200Back
Imports R_Common
Imports System.ServiceModel.Channels

''' <summary>
''' Streaming endpoints of the changes log (GSI00200): the module combo, the changes of a program in a
''' date range, and the changes of one record by its key and reference values (cKeyValue1-10,
''' cReferenceValue1-10). Inputs come from the streaming context.
''' </summary>
Public Class GSI00200StreamingService
    Implements IGSI00200StreamingService

    Public Function getListCombo() As Message Implements IGSI00200StreamingService.getListCombo
        Dim loParam As GSI00200DTO = Param()
        Return R_Stream(Function() New GSI00200Cls().getListCombo(loParam), "getListCombo")
    End Function

    Public Function getGridList() As Message Implements IGSI00200StreamingService.getGridList
        Dim loParam As GSI00200DTO = Param()
        With loParam
            .cProgramId = R_Ctx("cProgramId")
            .cTableId = R_Ctx("cTableId")
            .cFromDate = R_Ctx("cFromDate")
            .cToDate = R_Ctx("cToDate")
        End With
        Return R_Stream(Function() New GSI00200Cls().getGridList(loParam), "getGridList")
    End Function

    Public Function getGridByReference() As Message Implements IGSI00200StreamingService.getGridByReference
        Dim loParam As GSI00200DTO = Param()
        loParam.cGroupId = R_Ctx("cGroupId")
        For liIndex As Integer = 1 To 10
            loParam.cKeyValues.Add(R_Ctx("cKeyValue" & liIndex))
            loParam.cReferenceValues.Add(R_Ctx("cReferenceValue" & liIndex))
        Next
        Return R_Stream(Function() New GSI00200Cls().getGridByReference(loParam), "getGridByReference")
    End Function

    Private Shared Function Param() As GSI00200DTO
        Return New GSI00200DTO With {.cCompanyId = R_Ctx("cCompanyId"), .cLangId = R_Ctx("cLangId")}
    End Function

End Class
