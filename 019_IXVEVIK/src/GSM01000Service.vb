Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM01000Back
Imports GSM01000Common

''' <summary>
''' Runs one back call and turns its exceptions into the service fault the fronts read (the services of
''' this host share it).
''' </summary>
Friend Module ServiceCall
    ''' <summary>
    ''' Runs poCall inside a Try and returns its result. Any exception is added to loEx instead of
    ''' propagating, including one raised while the delegate builds its back object or reads the
    ''' context. ConvertAndThrowToServiceExceptionIfErrors then throws it in service form, so a
    ''' value is returned only after a call that raised nothing. Every service method in this file
    ''' goes through here, either directly or through R_Stream.
    ''' </summary>
    Friend Function R_Call(Of T)(poCall As Func(Of T)) As T
        Dim loEx As New R_Exception()
        ' Nothing here means the default of T: Nothing for DTOs, 0 for Integer and False for
        ' Boolean. loRtn keeps that default when poCall throws.
        Dim loRtn As T = Nothing
        Try
            loRtn = poCall()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' This line sits after the Try block so that the conversion's own throw is not caught by
        ' the Catch above.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Overload for calls without a result. It wraps poCall in a Function returning True so the
    ''' generic path handles it, then drops the True.
    ''' </summary>
    Friend Sub R_Call(poCall As Action)
        R_Call(Function()
                   poCall()
                   Return True
               End Function)
    End Sub

    ''' <summary>
    ''' Streams a list in chunks under the operation's name.
    ''' </summary>
    Friend Function R_Stream(Of T)(poList As Func(Of List(Of T)), pcName As String) As Message
        ' poList is invoked inside the R_Call lambda, so the back query and the chunking are both
        ' covered. R_GetChunkData splits the list by R_BackGlobalVar.CHUNK_SIZE into byte-array
        ' chunks. WriteToMessage writes these into one Message labelled pcName, which each caller
        ' sets to its own operation name.
        Return R_Call(Function() R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(poList(), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), pcName))
    End Function

    ''' <summary>
    ''' Converts one streaming context value with CStr. A stored Nothing comes back as Nothing, and
    ''' a non-string value converts by VB rules, so True becomes "True". Values needed as another
    ''' type are read raw with CBool, CInt or CDec at the call site.
    ''' </summary>
    Friend Function R_Ctx(pcKey As String) As String
        Return CStr(R_Utility.R_GetStreamingContext(pcKey))
    End Function
End Module

''' <summary>
''' Record service of GSM01000 plus its numbering and approval checks. Each method builds a new
''' GSM01000Cls or GSM01001Cls inside R_Call, so no state is kept between calls.
''' </summary>
Public Class GSM01000Service
    Implements IGSM01000Service

    Public Function Svc_R_GetRecord(poEntity As GSM01000DTO) As GSM01000DTO Implements IGSM01000Service.Svc_R_GetRecord
        Return R_Call(Function() New GSM01000Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(poEntity As GSM01000DTO, poCRUDMode As eCRUDMode) As GSM01000DTO Implements IGSM01000Service.Svc_R_Save
        Return R_Call(Function() New GSM01000Cls().R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(poEntity As GSM01000DTO) Implements IGSM01000Service.Svc_R_Delete
        R_Call(Sub() Call New GSM01000Cls().R_Delete(poEntity))
    End Sub

    ''' <summary>
    ''' cekApproval's Boolean is passed through unchanged; on an error the caller gets the fault,
    ''' not False.
    ''' </summary>
    Public Function cekApproval(poParam As GSM01000DTO) As Boolean Implements IGSM01000Service.cekApproval
        Return R_Call(Function() New GSM01000Cls().cekApproval(poParam))
    End Function

    ''' <summary>
    ''' Takes the company id as a plain string. There is no result, so success is only the absence
    ''' of a fault.
    ''' </summary>
    Public Sub generateNumbering(pcCompId As String) Implements IGSM01000Service.generateNumbering
        R_Call(Sub() Call New GSM01000Cls().generateNumbering(pcCompId))
    End Sub

    Public Function NumberingHasUsedInTransaction(pcCompId As String) As Boolean Implements IGSM01000Service.NumberingHasUsedInTransaction
        Return R_Call(Function() New GSM01000Cls().NumberingHasUsedInTransaction(pcCompId))
    End Function

    Public Function cekNumbering(poParam As GSM01000DTO) As Boolean Implements IGSM01000Service.cekNumbering
        Return R_Call(Function() New GSM01000Cls().cekNumbering(poParam))
    End Function

    ''' <summary>
    ''' This call goes to GSM01001Cls, not GSM01000Cls, with the company and transaction code as
    ''' strings.
    ''' </summary>
    Public Function getRestrictFlag(pcCompId As String, pcTransCd As String) As Boolean Implements IGSM01000Service.getRestrictFlag
        Return R_Call(Function() New GSM01001Cls().getRestrictFlag(pcCompId, pcTransCd))
    End Function
End Class

Public Class GSM01000StreamingService
    Implements IGSM01000StreamingService

    Public Function getTransProfile() As Message Implements IGSM01000StreamingService.getTransProfile
        ' Only CPROPERTY_ID is set, from the key cPropertyId; the other DTO fields keep their
        ' defaults.
        Return R_Stream(Function() New GSM01000Cls().getTransProfile(New GSM01000DTO With {.CPROPERTY_ID = R_Ctx("cPropertyId")}), "getTransProfile")
    End Function

    Public Function getListDepartment() As Message Implements IGSM01000StreamingService.getListDepartment
        ' Served by GSM01001Cls, which receives the property and transaction code as two strings.
        Return R_Stream(Function() New GSM01001Cls().getListDepartment(R_Ctx("cPropertyId"), R_Ctx("cTransactionCode")), "getListDepartment")
    End Function

    Public Function getComboPropertyList() As Message Implements IGSM01000StreamingService.getComboPropertyList
        ' Company and user come from the upper-case keys CCOMPANY_ID and CUSER_ID, unlike the
        ' cPropertyId key used by the other calls in this class.
        Return R_Stream(Function() New GSM01000Cls().getComboPropertyList(New GSM01000DTO With {.cCompanyId = R_Ctx("CCOMPANY_ID"), .cUserId = R_Ctx("CUSER_ID")}), "getComboPropertyList")
    End Function

    Public Function getComboDelimeterList() As Message Implements IGSM01000StreamingService.getComboDelimeterList
        ' The delimiter combo depends only on the language id in cLanguageId.
        Return R_Stream(Function() New GSM01000Cls().getComboDelimeterList(R_Ctx("cLanguageId")), "getComboDelimeterList")
    End Function
End Class

''' <summary>
''' Record service of GSM01010. Its combo methods return their lists whole through R_Call instead of
''' streaming them.
''' </summary>
Public Class GSM01010Service
    Implements IGSM01010Service

    Public Function Svc_R_GetRecord(poEntity As GSM01010DTO) As GSM01010DTO Implements IGSM01010Service.Svc_R_GetRecord
        Return R_Call(Function() New GSM01010Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(poEntity As GSM01010DTO, poCRUDMode As eCRUDMode) As GSM01010DTO Implements IGSM01010Service.Svc_R_Save
        Return R_Call(Function() New GSM01010Cls().R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(poEntity As GSM01010DTO) Implements IGSM01010Service.Svc_R_Delete
        R_Call(Sub() Call New GSM01010Cls().R_Delete(poEntity))
    End Sub

    ''' <summary>
    ''' The whole List goes back in one reply, unlike the chunked lists of GSM01010StreamingService.
    ''' </summary>
    Public Function getCmbPeriodNo(poParam As GSM01010DTO) As List(Of GSM01010CmbDTO) Implements IGSM01010Service.getCmbPeriodNo
        Return R_Call(Function() New GSM01010Cls().getCmbPeriodNo(poParam))
    End Function

    Public Function getCmbDeptCode(poParam As GSM01010DTO) As List(Of GSM01010CmbDTO) Implements IGSM01010Service.getCmbDeptCode
        Return R_Call(Function() New GSM01010Cls().getCmbDeptCode(poParam))
    End Function

    ''' <summary>
    ''' The cek checks pass GSM01010Cls's Boolean through; a thrown error becomes a fault rather
    ''' than False.
    ''' </summary>
    Public Function cekPeriodNo(poParam As GSM01010DTO) As Boolean Implements IGSM01010Service.cekPeriodNo
        Return R_Call(Function() New GSM01010Cls().cekPeriodNo(poParam))
    End Function

    Public Function cekDeptMode(poParam As GSM01010DTO) As Boolean Implements IGSM01010Service.cekDeptMode
        Return R_Call(Function() New GSM01010Cls().cekDeptMode(poParam))
    End Function

    Public Function cekTransCode(poParam As GSM01010DTO) As Boolean Implements IGSM01010Service.cekTransCode
        Return R_Call(Function() New GSM01010Cls().cekTransCode(poParam))
    End Function
End Class

Public Class GSM01010StreamingService
    Implements IGSM01010StreamingService

    ''' <summary>
    ''' Streams the getDataGridTransNum rows for one property and transaction code, both read from
    ''' the context.
    ''' </summary>
    Public Function getDataGridTransNum() As Message Implements IGSM01010StreamingService.getDataGridTransNum
        Return R_Stream(Function() New GSM01010Cls().getDataGridTransNum(New GSM01010DTO With {.CPROPERTY_ID = R_Ctx("cPropertyId"), .cTransactionCode = R_Ctx("cTransactionCode")}), "getDataGridTransNum")
    End Function
End Class

''' <summary>
''' Record service of GSM01020 covering CRUD, combos, sequence helpers and user checks, each using a
''' new GSM01020Cls inside R_Call.
''' </summary>
Public Class GSM01020Service
    Implements IGSM01020Service

    Public Function Svc_R_GetRecord(poEntity As GSM01020DTO) As GSM01020DTO Implements IGSM01020Service.Svc_R_GetRecord
        Return R_Call(Function() New GSM01020Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(poEntity As GSM01020DTO, poCRUDMode As eCRUDMode) As GSM01020DTO Implements IGSM01020Service.Svc_R_Save
        Return R_Call(Function() New GSM01020Cls().R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(poEntity As GSM01020DTO) Implements IGSM01020Service.Svc_R_Delete
        R_Call(Sub() Call New GSM01020Cls().R_Delete(poEntity))
    End Sub

    Public Function getCmbDept(poParam As GSM01020DTO) As List(Of GSM01020CmbDTO) Implements IGSM01020Service.getCmbDept
        Return R_Call(Function() New GSM01020Cls().getCmbDept(poParam))
    End Function

    Public Function getMaxSeq(poParam As GSM01020DTO) As Integer Implements IGSM01020Service.getMaxSeq
        Return R_Call(Function() New GSM01020Cls().getMaxSeq(poParam))
    End Function

    Public Function getCmbDepartmentDESC(poParam As GSM01020DTO) As String Implements IGSM01020Service.getCmbDepartmentDESC
        Return R_Call(Function() New GSM01020Cls().getCmbDepartmentDESC(poParam))
    End Function

    ''' <summary>
    ''' The whole list is handed over in one call to GSM01020Cls.saveApprovalSequence.
    ''' </summary>
    Public Sub saveApprovalSequence(poParam As List(Of GSM01020DTO)) Implements IGSM01020Service.saveApprovalSequence
        R_Call(Sub() Call New GSM01020Cls().saveApprovalSequence(poParam))
    End Sub

    ''' <summary>
    ''' The user typed in GSM01020 (cSelectedUser) among the users getListUserDesc allows, or
    ''' Nothing.
    ''' </summary>
    Public Function GSL00300DESC(poParam As GSM01020DTO) As GSM01020UserAppDTO Implements IGSM01020Service.GSL00300DESC
        ' Loads the full user list, then picks the first row whose trimmed cUserId equals the
        ' trimmed cSelectedUser, ignoring case. A Nothing cSelectedUser is compared as "". For
        ' example, " usr01 " matches a row holding "USR01", and when two rows match, the earlier
        ' one wins.
        Return R_Call(Function() New GSM01020Cls().getListUserDesc(poParam).FirstOrDefault(
                          Function(x) String.Equals(x.cUserId.Trim(), If(poParam.cSelectedUser, "").Trim(), StringComparison.OrdinalIgnoreCase)))
    End Function

    Public Function cekDeptMode(poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekDeptMode
        Return R_Call(Function() New GSM01020Cls().cekDeptMode(poParam))
    End Function

    Public Function cekDeptSamUser(poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekDeptSamUser
        Return R_Call(Function() New GSM01020Cls().cekDeptSamUser(poParam))
    End Function

    Public Function cekUserId(poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekUserId
        Return R_Call(Function() New GSM01020Cls().cekUserId(poParam))
    End Function

    Public Function cekSequence(poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekSequence
        Return R_Call(Function() New GSM01020Cls().cekSequence(poParam))
    End Function
End Class

''' <summary>
''' Streamed lists of GSM01020; _Transaction and _Param build the DTOs that several operations
''' share.
''' </summary>
Public Class GSM01020StreamingService
    Implements IGSM01020StreamingService

    ''' <summary>The property and transaction that the approver list and its departments are read for.</summary>
    Private Shared Function _Transaction() As GSM01020DTO
        Return New GSM01020DTO With {.CPROPERTY_ID = R_Ctx("cPropertyId"), .cTransactionCode = R_Ctx("cTransactionCode")}
    End Function

    ''' <summary>
    ''' Adds cDeptCode and cUserId to the property and transaction code that _Transaction sets; only
    ''' getReplacementList uses it.
    ''' </summary>
    Private Shared Function _Param() As GSM01020DTO
        Return New GSM01020DTO With {.CPROPERTY_ID = R_Ctx("cPropertyId"), .cTransactionCode = R_Ctx("cTransactionCode"),
                                     .cDeptCode = R_Ctx("cDeptCode"), .cUserId = R_Ctx("cUserId")}
    End Function

    Public Function getListAppUser() As Message Implements IGSM01020StreamingService.getListAppUser
        Return R_Stream(Function() New GSM01020Cls().getListAppUser(_Transaction()), "getListAppUser")
    End Function

    Public Function getReplacementList() As Message Implements IGSM01020StreamingService.getReplacementList
        Return R_Stream(Function() New GSM01020Cls().getReplacementList(_Param()), "getReplacementList")
    End Function

    Public Function getListUser() As Message Implements IGSM01020StreamingService.getListUser
        ' Builds its own DTO with property, department, user and lDeptMode, but no transaction
        ' code. lDeptMode is converted with CBool from the raw value, so a missing value reads as
        ' False.
        Return R_Stream(Function()
                            Return New GSM01020Cls().getListUser(New GSM01020DTO With {.CPROPERTY_ID = R_Ctx("cPropertyId"), .cDeptCode = R_Ctx("cDeptCode"), .cUserId = R_Ctx("cUserId"),
                                                                                      .lDeptMode = CBool(R_Utility.R_GetStreamingContext("lDeptMode"))})
                        End Function, "getListUser")
    End Function

    ''' <summary>
    ''' Uses the same _Transaction DTO as getListAppUser, so both read the same property and
    ''' transaction.
    ''' </summary>
    Public Function getDepartment() As Message Implements IGSM01020StreamingService.getDepartment
        Return R_Stream(Function() New GSM01020Cls().getDepartment(_Transaction()), "getDepartment")
    End Function
End Class

''' <summary>
''' Record service of GSM01030 on GSM01030ParamDTO; all three calls go through R_Call.
''' </summary>
Public Class GSM01030Service
    Implements IGSM01030Service

    Public Function Svc_R_GetRecord(poEntity As GSM01030ParamDTO) As GSM01030ParamDTO Implements IGSM01030Service.Svc_R_GetRecord
        Return R_Call(Function() New GSM01030Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(poEntity As GSM01030ParamDTO, poCRUDMode As eCRUDMode) As GSM01030ParamDTO Implements IGSM01030Service.Svc_R_Save
        Return R_Call(Function() New GSM01030Cls().R_Save(poEntity, poCRUDMode))
    End Function

    Public Sub Svc_R_Delete(poEntity As GSM01030ParamDTO) Implements IGSM01030Service.Svc_R_Delete
        R_Call(Sub() Call New GSM01030Cls().R_Delete(poEntity))
    End Sub
End Class

Public Class GSM01030StreamingService
    Implements IGSM01030StreamingService

    ''' <summary>
    ''' Streams getTransParam rows for one property and transaction code taken from the context.
    ''' </summary>
    Public Function getTransParam() As Message Implements IGSM01030StreamingService.getTransParam
        Return R_Stream(Function() New GSM01030Cls().getTransParam(New GSM01030ParamDTO With {.CPROPERTY_ID = R_Ctx("cPropertyId"), .cTransactionCode = R_Ctx("cTransactionCode")}), "getTransParam")
    End Function
End Class
