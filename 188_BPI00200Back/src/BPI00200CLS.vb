Imports R_BackEnd
Imports BPI00200Common

''' <summary>
''' The transaction inquiry: the user's properties, the transaction types and tenants of a property, and its
''' transactions of one tenant (CFILTER_BY TENANT) or one type (TRANS) (RSP_BP_INQUIRY_TRANSACTION_LIST).
''' {0}, {1}, ... in a statement are the values given after it.
''' </summary>
Public Class BPI00200CLS

    Public Function GetCmbProperty(ByVal poParam As BPI00200DTO) As List(Of BPI00200StreamDTO)
        Return List("SELECT CPROPERTY_ID AS CCODE, CPROPERTY_NAME AS CNAME FROM RFT_GET_USER_PROPERTY_LIST ({0}, {1})",
                    poParam.CCOMPANY_ID, poParam.CUSER_ID)
    End Function

    Public Function GetCmbTransactionType(ByVal poParam As BPI00200DTO) As List(Of BPI00200StreamDTO)
        Return List("SELECT CTRANSACTION_CODE AS CCODE, CTRANSACTION_NAME AS CNAME FROM GSM_TRANSACTION_CODE (NOLOCK) WHERE CPROPERTY_ID = {0} ORDER BY CTRANSACTION_CODE",
                    poParam.CPROPERTY_ID)
    End Function

    Public Function getTenantList(ByVal poParam As BPI00200DTO) As List(Of BPI00200StreamDTO)
        Return List("SELECT CTENANT_ID, CTENANT_NAME FROM BPM_TENANT (NOLOCK) WHERE CPROPERTY_ID = {0} ORDER BY CTENANT_ID",
                    poParam.CPROPERTY_ID)
    End Function

    Public Function GenerateInquiry(ByVal poParam As BPI00200DTO) As List(Of BPI00200StreamDTO)
        Return List("EXEC RSP_BP_INQUIRY_TRANSACTION_LIST {0}, {1}, {2}, {3}",
                    poParam.CPROPERTY_ID, poParam.CFILTER_BY, poParam.CFILTER_VALUE, poParam.CLANG_ID)
    End Function

    ''' <summary>
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Function List(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of BPI00200StreamDTO)
        Return New R_Db().SqlExecObjectQuery(Of BPI00200StreamDTO)(pcQuery, poValues.Select(Function(x) If(x, "")).ToArray())
    End Function

End Class
