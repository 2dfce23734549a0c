Imports System.Data.Common
Imports R_Common
Imports R_BackEnd
Imports NorroFen

''' <summary>
''' The tenants' units of a property (BPM_TENANT_PROPERTY, with the tenant's name) for the unit lookup,
''' and the places of the geography code table through RFT_GET_GSB_GEOGRAPHY_INFO.
''' </summary>
Public Class BIMASAKTI_LookUpCls
    ''' <summary>The units of the property, of one tenant when pcTenantId is given.</summary>
    Public Function getLookUpUnit(pcPropertyId As String, pcTenantId As String) As List(Of LookUpUnitListDTO)
        Return _Query(Of LookUpUnitListDTO)("SELECT A.CPROPERTY_ID, A.CTENANT_ID, A.CSEQ_NO, A.CBUILDING_ID, A.CBUILDING_NAME, A.CFLOOR_ID, A.CFLOOR_NAME, " &
            "A.CUNIT_ID, A.CUNIT_TYPE, A.CUNIT_TYPE_NAME, A.CAGGREEMENT_NO, A.CSTRATA_STATUS, A.CLEASE_STATUS, B.CTENANT_NAME " &
            "FROM BPM_TENANT_PROPERTY A (NOLOCK) INNER JOIN BPM_TENANT B (NOLOCK) ON B.CPROPERTY_ID = A.CPROPERTY_ID AND B.CTENANT_ID = A.CTENANT_ID " &
            "WHERE A.CPROPERTY_ID = @CPROPERTY_ID AND (@CTENANT_ID = '' OR A.CTENANT_ID = @CTENANT_ID) ORDER BY A.CTENANT_ID, A.CSEQ_NO",
            "@CPROPERTY_ID", pcPropertyId, "@CTENANT_ID", pcTenantId)
    End Function

    ''' <summary>The places under pcCode (plWithChild) or the place pcCode itself.</summary>
    Public Function getGeography(pcCode As String, pcLangId As String, plWithChild As Boolean) As List(Of RFT_GET_GSB_GEOGRAPHY_INFODTO)
        Return _Query(Of RFT_GET_GSB_GEOGRAPHY_INFODTO)("SELECT CCODE, CPARENT_CODE, CNAME, LACTIVE, CREF_CODE FROM RFT_GET_GSB_GEOGRAPHY_INFO(@CCODE, @CLANG_ID, @LWITH_CHILD)",
            "@CCODE", pcCode, "@CLANG_ID", pcLangId, "@LWITH_CHILD", plWithChild)
    End Function

    Private Function _Query(Of T)(pcQuery As String, ParamArray poPar() As Object) As List(Of T)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As List(Of T) = Nothing
        Try
            Dim loCmd As DbCommand = loDb.GetCommand()
            loCmd.CommandText = pcQuery
            For i As Integer = 0 To poPar.Length - 2 Step 2
                Dim loPar As DbParameter = loDb.GetParameter()
                loPar.ParameterName = CStr(poPar(i))
                loPar.Value = If(poPar(i + 1), "")
                loCmd.Parameters.Add(loPar)
            Next
            loRtn = R_Utility.R_ConvertTo(Of T)(loDb.SqlExecQuery(loDb.GetConnection(), loCmd, True)).ToList()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function
End Class
