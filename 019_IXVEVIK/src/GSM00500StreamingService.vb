Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM00500Back
Imports GSM00500Common

''' <summary>
''' Streaming service of the GSM00500 screens: reads the streaming context the screen set, asks
''' GSM00500Cls or GSM00510Cls for the list and writes it back in chunks.
''' </summary>
Public Class GSM00500StreamingService
    Implements IGSM00500StreamingService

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

    Public Function getListOfDepartments() As Message Implements IGSM00500StreamingService.getListOfDepartments
        Return Stream("getListOfDepartments", Function() New GSM00500Cls().getListOfDepartments(
                      New GSM00500DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID"), .lActiveFlag = CBool(R_Utility.R_GetStreamingContext("lActive"))}))
    End Function

    Public Function getCmbCenterCode() As Message Implements IGSM00500StreamingService.getCmbCenterCode
        Return Stream("getCmbCenterCode", Function() New GSM00500Cls().getCmbCenterCode(New GSM00500DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID")}))
    End Function

    Public Function getComboPropertyList() As Message Implements IGSM00500StreamingService.getComboPropertyList
        Return Stream("getComboPropertyList", Function() New GSM00500Cls().getComboPropertyList(New GSM00500DTO With {.cCompanyId = Ctx("CCOMPANY_ID"), .cUserId = Ctx("CUSER_ID")}))
    End Function

    Public Function getDeptDB() As Message Implements IGSM00500StreamingService.getDeptDB
        Return Stream("getDeptDB", Function() New GSM00500Cls().getDeptDB(R_Utility.XMLToObject(Of List(Of GSM00500ExcelDTO))(Ctx("oList"))))
    End Function

    Public Function getCmbUserId() As Message Implements IGSM00500StreamingService.getCmbUserId
        Return Stream("getCmbUserId", Function() New GSM00510Cls().getCmbUserId(Ctx("CPROPERTY_ID")))
    End Function

    Public Function getListOfUserDepartment() As Message Implements IGSM00500StreamingService.getListOfUserDepartment
        Return Stream("getListOfUserDepartment", Function() New GSM00510Cls().getListOfUserDepartment(New GSM00510DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID")}))
    End Function

    Public Function getListOfUser() As Message Implements IGSM00500StreamingService.getListOfUser
        Return Stream("getListOfUser", Function() New GSM00510Cls().getListOfUser(New GSM00510DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID"), .cDeptCode = Ctx("cDeptCode")}))
    End Function

    Public Function getListUserCopyDepartment() As Message Implements IGSM00500StreamingService.getListUserCopyDepartment
        Return Stream("getListUserCopyDepartment", Function() New GSM00510Cls().getListUserCopyDepartment(
                      New GSM00511DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID"), .cDeptCode = Ctx("cDeptCode"), .cFromDeptCode = Ctx("cFromDeptCode")}))
    End Function

    Public Function getListOfUserMultiple() As Message Implements IGSM00500StreamingService.getListOfUserMultiple
        Return Stream("getListOfUserMultiple", Function() New GSM00510Cls().getListOfUserMultiple(New GSM00511DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID"), .cDeptCode = Ctx("cDeptCode")}))
    End Function

    Public Function getCmbFromDept() As Message Implements IGSM00500StreamingService.getCmbFromDept
        Return Stream("getCmbFromDept", Function() New GSM00510Cls().getCmbFromDept(New GSM00511DTO With {.CPROPERTY_ID = Ctx("CPROPERTY_ID"), .cDeptCode = Ctx("cDeptCode")}))
    End Function

    Public Sub Dummy(ByVal poPar1 As List(Of GSM00500TreeDTO), ByVal poPar2 As List(Of GSM00511DTO)) Implements IGSM00500StreamingService.Dummy
    End Sub
End Class
