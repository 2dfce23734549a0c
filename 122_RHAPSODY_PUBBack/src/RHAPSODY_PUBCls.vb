Imports System.Data.Common
Imports R_Common
Imports R_BackEnd

''' <summary>
''' One query per lookup code over the table the code names; the columns are named as the fields of the
''' code's row on the client (RHAPSODY_PUB_StreamingServiceRef). The parameters are the fields of the
''' lookup's parameter DTO without their "_" (a missing one is ""); a blank cCompanyId is the session's company.
''' </summary>
Public Class RHAPSODY_PUBCls
    ''' <summary>
    ''' Case-insensitive, so "gsl05000" and "GSL05000" pick the same query. The column aliases here
    ''' are the property names that the client's row types must carry.
    ''' </summary>
    Private Shared ReadOnly _Queries As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ICL00050", "SELECT CPRODUCT_ID AS cProductId, CPRODUCT_NAME AS cProductName FROM GSM_PRODUCT WHERE CCOMPANY_ID = @cCompanyId ORDER BY CPRODUCT_ID"},
        {"ICL00100", "SELECT CPRODUCT_ID AS cProductId, CPRODUCT_NAME AS cProductName FROM GSM_PRODUCT WHERE CCOMPANY_ID = @cCompanyId ORDER BY CPRODUCT_ID"},
        {"ICL01300", "SELECT CREQUEST_CODE AS cRequestCode, CREQUEST_DESCRIPTION AS cRequestDescription FROM ICM_REQUEST_MASTER WHERE CCOMPANY_ID = @cCompanyId AND CDEPT_CODE = @cDeptCode ORDER BY CREQUEST_CODE"},
        {"PJL01100", "SELECT CREQUEST_CODE AS cRequestCode, CREQUEST_DESCRIPTION AS cRequestDescription FROM PJM_REQUEST_MASTER WHERE CCOMPANY_ID = @cCompanyId AND CDEPT_CODE = @cDeptCode ORDER BY CREQUEST_CODE"},
        {"GSL00500", "SELECT DISTINCT A.CDEPT_CODE AS cDeptCode, A.CDEPT_NAME AS cDeptDesc FROM GSM_DEPARTMENT A INNER JOIN BPM_PROPERTY B ON B.CPROPERTY_ID = A.CPROPERTY_ID " &
                     "WHERE B.CCOMPANY_ID = @cCompanyId AND (@lActive = 0 OR A.LACTIVE_FLAG = 1) ORDER BY A.CDEPT_CODE"},
        {"GSL01100", "SELECT A.CAPPROVAL_CODE AS cApprovalCode, ISNULL(C.CNAME, A.CAPPROVAL_CODE) AS cApprovalDesc FROM GSM_ACTIVITY_APPROVAL A " &
                     "LEFT JOIN GSB_CODE_INFO C ON C.CCLASS_ID = '_GS_ACTIVITYAPV' AND C.CLANG_ID = @cForeignLanguage AND C.CCODE = A.CAPPROVAL_CODE " &
                     "WHERE A.CCOMPANY_ID = @cCompanyId AND (@cModuleId = '' OR A.CAPV_LOG_GRP = @cModuleId) ORDER BY A.CAPPROVAL_CODE"},
        {"GSL01300", "SELECT CGLACCOUNT_NO AS cGlaccountNo, CGLACCOUNT_NAME AS cGlaccountName FROM GSB_COA WHERE CCOMPANY_ID = @cCompanyId AND (@cGlaccountTp = '' OR CGLACCOUNT_TP = @cGlaccountTp) ORDER BY CGLACCOUNT_NO"},
        {"GSL02000", "SELECT CJRNGRP_CODE AS cJrngrpCode, CJRNGRP_NAME AS cJrngrpName FROM GSM_JOURNAL_GROUP WHERE CCOMPANY_ID = @cCompanyId AND (@cJrngrpType = '' OR CJRNGRP_TYPE = @cJrngrpType) ORDER BY CJRNGRP_CODE"},
        {"GSL03000", "SELECT CCATEGORY_CODE AS cCategoryCode, CCATEGORY_DESC AS cCategoryDesc FROM GSM_CATEGORY WHERE CCOMPANY_ID = @cCompanyId AND CCATEGORY_ITEM = @cCategoryItem " &
                     "AND CCATEGORY_TYPE = @cCategoryType AND (@cCategoryParent = '' OR CCATEGORY_PARENT = @cCategoryParent) ORDER BY CCATEGORY_CODE"},
        {"GSL04900", "SELECT CTAX_CODE AS cTaxCode, CTAX_NAME AS cTaxName FROM GSM_TAX WHERE CCOMPANY_ID = @cCompanyId ORDER BY CTAX_CODE"},
        {"GSL05000", "SELECT CCODE AS cCode, CNAME AS cDescription FROM RFT_GET_GSB_CODE_INFO(@cClassId, @cForeignLanguage, 1, 0)"},
        {"GSL08000", "SELECT CPROGRAM_ID AS cProgramId, CPROGRAM_NAME AS cProgramName FROM SAM_PROGRAM WHERE (@cModuleId = '' OR CMODULE_ID = @cModuleId) ORDER BY CPROGRAM_ID"},
        {"HSL51100", "SELECT A.CUSER_ID AS cUserId, A.CUSER_NAME AS cUserName FROM SAM_USER A INNER JOIN SAM_USER_COMPANY B ON B.CUSER_ID = A.CUSER_ID " &
                     "WHERE B.CCOMPANY_ID = @cCompanyId ORDER BY A.CUSER_ID"}}
    ''' <summary>
    ''' Every name here is bound as a parameter on every query, whether that query uses it or not. A
    ''' parameter field outside this list never reaches SQL.
    ''' </summary>
    Public Shared ReadOnly Keys As String() = {"cCompanyId", "cForeignLanguage", "cModuleId", "cClassId", "cGlaccountTp", "cJrngrpType",
                                                 "cCategoryItem", "cCategoryType", "cCategoryParent", "cDeptCode", "lActive"}

    ''' <summary>The rows of the lookup code pcFlag.</summary>
    Public Function getLookUpList(pcFlag As String, poPar As IDictionary(Of String, Object)) As List(Of Dictionary(Of String, Object))
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As New List(Of Dictionary(Of String, Object))
        Try
            ' If(pcFlag, "") keeps ContainsKey from throwing on Nothing, so a missing code ends in
            ' the same ArgumentException, which the Catch below collects.
            If Not _Queries.ContainsKey(If(pcFlag, "")) Then Throw New ArgumentException("Unknown lookup code " & pcFlag)
            Dim loCmd As DbCommand = loDb.GetCommand()
            loCmd.CommandText = _Queries(pcFlag)
            For Each lcKey As String In Keys
                ' A missing key or a Nothing value becomes "", so optional filters such as
                ' (@cModuleId = '' OR ...) drop out.
                Dim loValue As Object = If(poPar.ContainsKey(lcKey) AndAlso poPar(lcKey) IsNot Nothing, poPar(lcKey), "")
                If lcKey = "cCompanyId" AndAlso CStr(loValue) = "" Then loValue = R_BackGlobalVar.COMPANY_ID
                ' Names starting with "l" become Booleans. "" gives False, and "True" or a Boolean
                ' True (CStr gives "True") gives True. For GSL00500, False lists inactive
                ' departments too.
                If lcKey.StartsWith("l") Then loValue = CStr(loValue) <> "" AndAlso CBool(loValue)
                Dim loPar As DbParameter = loDb.GetParameter()
                loPar.ParameterName = "@" & lcKey
                loPar.Value = loValue
                loCmd.Parameters.Add(loPar)
            Next
            Dim loTable As DataTable = loDb.SqlExecQuery(loDb.GetConnection(), loCmd, True)
            For Each loRow As DataRow In loTable.Rows
                ' Each row becomes a dictionary keyed by column alias. DBNull gives Nothing, and
                ' every other value is converted to text and trimmed, e.g. a padded "A01   "
                ' becomes "A01".
                loRtn.Add(loTable.Columns.Cast(Of DataColumn).ToDictionary(Function(c) c.ColumnName, Function(c) If(IsDBNull(loRow(c)), Nothing, CObj(CStr(loRow(c)).Trim))))
            Next
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors are handed over only after the Try, so a failed query and an unknown code both
        ' reach the caller through the same R_Exception. A query with no rows gives an empty list.
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>The row of lookup code pcFlag whose column pcCodeField is pcCode, or Nothing.</summary>
    Public Function getLookUpRow(pcFlag As String, poPar As IDictionary(Of String, Object), pcCodeField As String, pcCode As String) As Dictionary(Of String, Object)
        ' Runs the whole list query and takes the first row whose pcCodeField column, matched
        ' ignoring case, equals the trimmed pcCode ignoring case; e.g. " a01" finds "A01".
        Return getLookUpList(pcFlag, poPar).FirstOrDefault(Function(r) String.Equals(CStr(r.Where(Function(kv) kv.Key.Equals(pcCodeField, StringComparison.OrdinalIgnoreCase)).First().Value),
                                                                                   If(pcCode, "").Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The fields of a parameter DTO by name without their "_".</summary>
    Public Shared Function ToParameters(poDto As Object) As Dictionary(Of String, Object)
        ' TrimStart removes every leading "_", so "_cCompanyId" becomes "cCompanyId". Values keep
        ' their type. Two properties that collide after trimming, or differ only in case, make
        ' ToDictionary throw.
        Return poDto.GetType().GetProperties().ToDictionary(Function(p) p.Name.TrimStart("_"c), Function(p) p.GetValue(poDto, Nothing), StringComparer.OrdinalIgnoreCase)
    End Function
End Class
