Imports R_BackEnd
Imports BPI00100Common

''' <summary>
''' The e-form inquiry: the user's properties, the e-form types of a property and the e-forms found by the
''' filters (RSP_BP_INQUIRY_EFORM_LIST). {0}, {1}, ... in a statement are the values given after it.
''' </summary>
Public Class BPI00100CLS

    Public Function GetCmbProperty(ByVal poParam As BPI00100DTO) As List(Of BPI00100StreamDTO)
        Return List("SELECT CPROPERTY_ID AS CCODE, CPROPERTY_NAME AS CNAME FROM RFT_GET_USER_PROPERTY_LIST ({0}, {1})",
                    poParam.CCOMPANY_ID, poParam.CUSER_ID)
    End Function

    Public Function GetCmbEFormType(ByVal poParam As BPI00100DTO) As List(Of BPI00100StreamDTO)
        Return List("SELECT CTRANSACTION_CODE, CTRANSACTION_NAME FROM GSM_TRANSACTION_CODE (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTRANSACTION_CODE LIKE '1100%' ORDER BY CTRANSACTION_CODE",
                    poParam.CPROPERTY_ID)
    End Function

    ''' <summary>
    ''' Without the period switch (LENABLE_EFORM_PERIOD) the period is not applied.
    ''' </summary>
    Public Function GenerateInquiry(ByVal poParam As BPI00100DTO) As List(Of BPI00100StreamDTO)
        With poParam
            Return List("EXEC RSP_BP_INQUIRY_EFORM_LIST {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10}, {11}, {12}, {13}, {14}, {15}",
                        .CPROPERTY_ID, .LALL_EFORM, .CTRANSACTION_CODE, If(.LENABLE_EFORM_PERIOD, .CPERIOD_FROM, ""), If(.LENABLE_EFORM_PERIOD, .CPERIOD_TO, ""),
                        .LDRAFT, .LOPEN, .LINPROGRESS, .LAPPROVED, .LCLOSED, .LREJECTED, .LCANCELLED,
                        .LWORK_OPEN, .LWORK_INPROGRESS, .LWORK_CLOSED, .CLANGUAGE_ID)
        End With
    End Function

    ''' <summary>
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Function List(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of BPI00100StreamDTO)
        Return New R_Db().SqlExecObjectQuery(Of BPI00100StreamDTO)(pcQuery, poValues.Select(Function(x) If(x, "")).ToArray())
    End Function

End Class
