Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports RHAPSODY_PUBBack

''' <summary>The description of a typed code: the lookup code's row whose code column is the typed code.</summary>
Public Class RHAPSODY_PUB_Service
    Implements IRHAPSODY_PUB_Service

    ''' <summary>
    ''' Fetches the row of lookup pcFlag whose pcCodeField equals pcCode, after
    ''' RHAPSODY_PUBCls.ToParameters turns the incoming DTO into lookup parameters. Errors become a
    ''' service fault here, so _Desc and _Dto see only a row or Nothing.
    ''' </summary>
    Private Shared Function _Row(pcFlag As String, poPar As Object, pcCodeField As String, pcCode As String) As Dictionary(Of String, Object)
        Dim loEx As New R_Exception
        Dim loRow As Dictionary(Of String, Object) = Nothing
        Try
            loRow = New RHAPSODY_PUBCls().getLookUpRow(pcFlag, RHAPSODY_PUBCls.ToParameters(poPar), pcCodeField, pcCode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRow
    End Function

    ''' <summary>
    ''' Matches the column name ignoring case. With no match, FirstOrDefault yields an empty
    ''' KeyValuePair whose Value is Nothing, so a missing column reads as Nothing instead of
    ''' throwing. For example, a row key CDESCRIPTION answers a request for cDescription.
    ''' </summary>
    Private Shared Function _Field(poRow As Dictionary(Of String, Object), pcName As String) As Object
        Return poRow.FirstOrDefault(Function(kv) kv.Key.Equals(pcName, StringComparison.OrdinalIgnoreCase)).Value
    End Function

    ''' <summary>
    ''' Gives Nothing both when no row matched and when the row lacks pcDescField; otherwise it
    ''' gives that column converted with CStr.
    ''' </summary>
    Private Shared Function _Desc(pcFlag As String, poPar As Object, pcCodeField As String, pcCode As String, pcDescField As String) As String
        Dim loRow = _Row(pcFlag, poPar, pcCodeField, pcCode)
        Return If(loRow Is Nothing, Nothing, CStr(_Field(loRow, pcDescField)))
    End Function

    ''' <summary>
    ''' Sets each public property of a new T to the row column of the same name, compared without
    ''' case, and to Nothing where no column matches. With no row it returns Nothing, the default of
    ''' T, instead of an empty T, so not found stays distinguishable from found with blanks.
    ''' </summary>
    Private Shared Function _Dto(Of T As New)(pcFlag As String, poPar As Object, pcCodeField As String, pcCode As String) As T
        Dim loRow = _Row(pcFlag, poPar, pcCodeField, pcCode)
        If loRow Is Nothing Then Return Nothing
        Dim loDto As New T
        For Each loProp As Reflection.PropertyInfo In GetType(T).GetProperties()
            loProp.SetValue(loDto, _Field(loRow, loProp.Name), Nothing)
        Next
        Return loDto
    End Function

    ''' <summary>
    ''' Each public lookup names a lookup code, the code column and the DTO field holding the typed
    ''' code. For example, _cCode = "A1" selects the GSL05000 row whose cCode is A1 and returns its
    ''' cDescription.
    ''' </summary>
    Public Function getLookUpGeneralTableDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpGeneralTableDesc
        Return _Desc("GSL05000", poPar, "cCode", poPar._cCode, "cDescription")
    End Function
    ''' <summary>
    ''' The DTO variants return every column that maps to a property of the result type, not a
    ''' single description.
    ''' </summary>
    Public Function getLookUpActivityApprovalDesc(poPar As GENERAL_PUB_DTO) As GSL01100DescDTO Implements IRHAPSODY_PUB_Service.getLookUpActivityApprovalDesc
        Return _Dto(Of GSL01100DescDTO)("GSL01100", poPar, "cApprovalCode", poPar._cApprovalCode)
    End Function
    Public Function getLookUpDepartmentMasterDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpDepartmentMasterDesc
        Return _Desc("GSL00500", poPar, "cDeptCode", poPar._cDeptCode, "cDeptDesc")
    End Function
    Public Function getLookUpJournalGroupDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpJournalGroupDesc
        Return _Desc("GSL02000", poPar, "cJrngrpCode", poPar._cJrngrpCode, "cJrngrpName")
    End Function
    Public Function getLookUpCOATableDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpCOATableDesc
        Return _Desc("GSL01300", poPar, "cGlaccountNo", poPar._cGlaccountNo, "cGlaccountName")
    End Function
    Public Function getLookUpProgramListDesc(poPar As GENERAL_PUB_DTO) As GSL08000DescDTO Implements IRHAPSODY_PUB_Service.getLookUpProgramListDesc
        Return _Dto(Of GSL08000DescDTO)("GSL08000", poPar, "cProgramId", poPar._cProgramId)
    End Function
    Public Function getLookUpUserDesc(poPar As HOTEL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpUserDesc
        Return _Desc("HSL51100", poPar, "cUserId", poPar._cUserId, "cUserName")
    End Function
    Public Function getLookUpProductTableDesc(poPar As HOTEL_PUB_DTO) As ICL00050DescDTO Implements IRHAPSODY_PUB_Service.getLookUpProductTableDesc
        Return _Dto(Of ICL00050DescDTO)("ICL00050", poPar, "cProductId", poPar._cProductId)
    End Function
    Public Function getLookUpProductDesc(poPar As HOTEL_PUB_DTO) As ICL00100DescDTO Implements IRHAPSODY_PUB_Service.getLookUpProductDesc
        Return _Dto(Of ICL00100DescDTO)("ICL00100", poPar, "cProductId", poPar._cProductId)
    End Function
    Public Function getLookUpICRequestMasterDesc(poPar As HOTEL_PUB_DTO) As ICL01300DescDTO Implements IRHAPSODY_PUB_Service.getLookUpICRequestMasterDesc
        Return _Dto(Of ICL01300DescDTO)("ICL01300", poPar, "cRequestCode", poPar._cRequestCode)
    End Function
End Class

''' <summary>The rows of the lookup code in the streaming context's cLookUpSenderFlag.</summary>
Public Class RHAPSODY_PUB_StreamingService
    Implements IRHAPSODY_PUB_StreamingService

    ''' <summary>
    ''' Reads each name in RHAPSODY_PUBCls.Keys plus cLookUpSenderFlag from the streaming context. A
    ''' name the context lacks surfaces as KeyNotFoundException and is left out, so loPar holds only
    ''' supplied values, keyed without regard to case.
    ''' </summary>
    Public Function getLookUpList() As Message Implements IRHAPSODY_PUB_StreamingService.getLookUpList
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Dim loPar As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Try
            For Each lcKey As String In RHAPSODY_PUBCls.Keys.Concat({"cLookUpSenderFlag"})
                Try
                    loPar(lcKey) = R_Utility.R_GetStreamingContext(lcKey)
                Catch ex As KeyNotFoundException
                End Try
            Next
            ' The flag falls back to an empty string when absent, and the whole dictionary, flag
            ' included, also goes along as parameters. With only cLookUpSenderFlag = GSL00500
            ' supplied, loPar has that one entry and the list is that lookup's rows.
            Dim loRtn = New RHAPSODY_PUBCls().getLookUpList(CStr(If(loPar.ContainsKey("cLookUpSenderFlag"), loPar("cLookUpSenderFlag"), "")), loPar)
            ' Rows are split into Byte() chunks of CHUNK_SIZE and written as a message named
            ' getLookUpList.
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of Dictionary(Of String, Object))(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getLookUpList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function
End Class
