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

    ''' <summary>
    ''' lActive is read raw and converted with CBool rather than through R_Ctx. A Boolean and a
    ''' "True"/"False" string both work, and a missing value (Nothing) reads as False. Both context
    ''' reads run inside the R_Stream lambda, so a failed conversion becomes a service fault.
    ''' </summary>
    Public Function getListOfDepartments() As Message Implements IGSM00500StreamingService.getListOfDepartments
        Return R_Stream(Function() New GSM00500Cls().getListOfDepartments(
                      New GSM00500DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID"), .lActiveFlag = CBool(R_Utility.R_GetStreamingContext("lActive"))}), "getListOfDepartments")
    End Function

    Public Function getCmbCenterCode() As Message Implements IGSM00500StreamingService.getCmbCenterCode
        Return R_Stream(Function() New GSM00500Cls().getCmbCenterCode(New GSM00500DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID")}), "getCmbCenterCode")
    End Function

    ''' <summary>
    ''' This combo uses the upper-case keys CCOMPANY_ID and CUSER_ID, while the property lists here
    ''' use CPROPERTY_ID and GSM01000 uses cPropertyId. A key copied between services must match the
    ''' key under which the value was placed in the context.
    ''' </summary>
    Public Function getComboPropertyList() As Message Implements IGSM00500StreamingService.getComboPropertyList
        Return R_Stream(Function() New GSM00500Cls().getComboPropertyList(New GSM00500DTO With {.cCompanyId = R_Ctx("CCOMPANY_ID"), .cUserId = R_Ctx("CUSER_ID")}), "getComboPropertyList")
    End Function

    ''' <summary>
    ''' oList holds a serialized List(Of GSM00500ExcelDTO). XMLToObject rebuilds it inside the
    ''' lambda, so content that cannot be read surfaces as a service fault.
    ''' </summary>
    Public Function getDeptDB() As Message Implements IGSM00500StreamingService.getDeptDB
        Return R_Stream(Function() New GSM00500Cls().getDeptDB(R_Utility.XMLToObject(Of List(Of GSM00500ExcelDTO))(R_Ctx("oList"))), "getDeptDB")
    End Function

    ''' <summary>
    ''' getCmbUserId takes the property id as a bare string, unlike the other GSM00510Cls calls
    ''' here, which take a DTO.
    ''' </summary>
    Public Function getCmbUserId() As Message Implements IGSM00500StreamingService.getCmbUserId
        Return R_Stream(Function() New GSM00510Cls().getCmbUserId(R_Ctx("CPROPERTY_ID")), "getCmbUserId")
    End Function

    Public Function getListOfUserDepartment() As Message Implements IGSM00500StreamingService.getListOfUserDepartment
        Return R_Stream(Function() New GSM00510Cls().getListOfUserDepartment(New GSM00510DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID")}), "getListOfUserDepartment")
    End Function

    Public Function getListOfUser() As Message Implements IGSM00500StreamingService.getListOfUser
        Return R_Stream(Function() New GSM00510Cls().getListOfUser(New GSM00510DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID"), .cDeptCode = R_Ctx("cDeptCode")}), "getListOfUser")
    End Function

    ''' <summary>
    ''' A GSM00511DTO carries both the target cDeptCode and the source cFromDeptCode. The two calls
    ''' below use the same DTO type with only the property and department set.
    ''' </summary>
    Public Function getListUserCopyDepartment() As Message Implements IGSM00500StreamingService.getListUserCopyDepartment
        Return R_Stream(Function() New GSM00510Cls().getListUserCopyDepartment(
                      New GSM00511DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID"), .cDeptCode = R_Ctx("cDeptCode"), .cFromDeptCode = R_Ctx("cFromDeptCode")}), "getListUserCopyDepartment")
    End Function

    Public Function getListOfUserMultiple() As Message Implements IGSM00500StreamingService.getListOfUserMultiple
        Return R_Stream(Function() New GSM00510Cls().getListOfUserMultiple(New GSM00511DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID"), .cDeptCode = R_Ctx("cDeptCode")}), "getListOfUserMultiple")
    End Function

    Public Function getCmbFromDept() As Message Implements IGSM00500StreamingService.getCmbFromDept
        Return R_Stream(Function() New GSM00510Cls().getCmbFromDept(New GSM00511DTO With {.CPROPERTY_ID = R_Ctx("CPROPERTY_ID"), .cDeptCode = R_Ctx("cDeptCode")}), "getCmbFromDept")
    End Function

    ''' <summary>
    ''' The body is empty: a call does nothing and reads nothing from the context. Its only effect
    ''' here is that the contract declares an operation taking these two list types.
    ''' </summary>
    Public Sub Dummy(ByVal poPar1 As List(Of GSM00500TreeDTO), ByVal poPar2 As List(Of GSM00511DTO)) Implements IGSM00500StreamingService.Dummy
    End Sub
End Class
