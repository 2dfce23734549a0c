Imports R_BackEnd
Imports BPR00100Common

''' <summary>
''' The e-form reports: filter combos, the report rows (RSP_BP_REPORT_EFORM: SR summary, DR detail, ER one
''' e-form), the work items and approvers of one e-form, the lookups and the e-mail of an e-form.
''' {0}, {1}, ... in a statement are the values given after it.
''' </summary>
Public Class BPR00100CLS

    Public Function GetCmbProperty(ByVal poParam As BPR00100DTO) As List(Of ComboBoxDTO)
        Return List(Of ComboBoxDTO)("SELECT CPROPERTY_ID AS CCODE, CPROPERTY_NAME AS CNAME FROM RFT_GET_USER_PROPERTY_LIST ({0}, {1})",
                                    poParam.CCOMPANY_ID, poParam.CUSER_ID)
    End Function

    Public Function GetCmbEFormType(ByVal poParam As BPR00100DTO) As List(Of ComboBoxDTO)
        Return List(Of ComboBoxDTO)("SELECT CTRANSACTION_CODE AS CCODE, CTRANSACTION_NAME AS CNAME FROM GSM_TRANSACTION_CODE (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTRANSACTION_CODE LIKE '1100%' ORDER BY CTRANSACTION_CODE",
                                    poParam.CPROPERTY_ID)
    End Function

    Public Function GetCmbUnitType(ByVal poParam As BPR00100DTO) As List(Of ComboBoxDTO)
        Return List(Of ComboBoxDTO)("SELECT DISTINCT CUNIT_TYPE AS CCODE, CUNIT_TYPE_NAME AS CNAME FROM BPM_TENANT_PROPERTY (NOLOCK) WHERE CPROPERTY_ID = {0} ORDER BY CUNIT_TYPE",
                                    poParam.CPROPERTY_ID)
    End Function

    Public Function getReport(ByVal poParam As BPR00100DTO) As List(Of BPR00100CommonDTO)
        With poParam
            Return List(Of BPR00100CommonDTO)("EXEC RSP_BP_REPORT_EFORM {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10}, {11}, {12}, {13}, {14}, {15}, {16}, {17}, {18}",
                                              .CPROPERTY_ID, .CPERIOD_FROM, .CPERIOD_TO, .CREPORT_TYPE, .LALL_EFORM, .CTRANSACTION_CODE, .LALL_UNIT,
                                              .CUNIT_TYPE, .CTENANT_ID, .LDRAFT, .LOPEN, .LINPROGRESS, .LAPPROVED, .LCLOSED, .LREJECTED, .LCANCELLED,
                                              .CLANG_ID, .CREFERENCE_NO, .CUSER_ID)
        End With
    End Function

    ''' <summary>
    ''' The work items of the e-form.
    ''' </summary>
    Public Function getSubReport(ByVal poParam As BPR00100DTO) As List(Of BPR00100CommonDTO)
        Return List(Of BPR00100CommonDTO)("EXEC RSP_BP_GET_EFORM_WORKING_LIST {0}, {1}, {2}, {3}, {4}",
                                          poParam.CPROPERTY_ID, poParam.CREFERENCE_NO, poParam.CTRANSACTION_CODE, poParam.CUSER_ID, poParam.CLANG_ID)
    End Function

    ''' <summary>
    ''' The approvers of the e-form.
    ''' </summary>
    Public Function getSubReport2(ByVal poParam As BPR00100DTO) As List(Of BPR00100CommonDTO)
        Return List(Of BPR00100CommonDTO)("EXEC RSP_BP_REPORT_EFORM_APPROVER {0}, {1}, {2}, {3}",
                                          poParam.CPROPERTY_ID, poParam.CTRANSACTION_CODE, poParam.CREFERENCE_NO, poParam.CLANG_ID)
    End Function

    ''' <summary>
    ''' The e-forms of one type of the property, in any status.
    ''' </summary>
    Public Function geteFormLookupList(ByVal poParam As BPR00100DTO) As List(Of BPR00100CommonDTO)
        Return List(Of BPR00100CommonDTO)("EXEC RSP_BP_INQUIRY_EFORM_LIST {0}, 0, {1}, '', '', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, {2}",
                                          poParam.CPROPERTY_ID, poParam.CTRANSACTION_CODE, poParam.CLANG_ID)
    End Function

    Public Function getTenantLookupList(ByVal pcPropertyId As String) As List(Of BPR00100CommonDTO)
        Return List(Of BPR00100CommonDTO)("SELECT CTENANT_ID, CTENANT_NAME FROM BPM_TENANT (NOLOCK) WHERE CPROPERTY_ID = {0} ORDER BY CTENANT_ID",
                                          pcPropertyId)
    End Function

    Public Function getUnitLookupList(ByVal pcPropertyId As String) As List(Of BPR00100CommonDTO)
        Return List(Of BPR00100CommonDTO)("SELECT DISTINCT CUNIT_TYPE, CUNIT_TYPE_NAME FROM BPM_TENANT_PROPERTY (NOLOCK) WHERE CPROPERTY_ID = {0} ORDER BY CUNIT_TYPE",
                                          pcPropertyId)
    End Function

    ''' <summary>
    ''' Sender, tenant's address, subject and body of the e-mail of one e-form (RSP_BP_GET_EFORM_EMAIL).
    ''' </summary>
    Public Function getEmailIdAndFormat(ByVal poParam As BPR00100DTO) As BPR00100DTO
        Return List(Of BPR00100DTO)("EXEC RSP_BP_GET_EFORM_EMAIL {0}, {1}, {2}, {3}, {4}",
                                    poParam.CPROPERTY_ID, poParam.CTRANSACTION_CODE, poParam.CREFERENCE_NO, poParam.CTENANT_ID, poParam.CUSER_ID).FirstOrDefault()
    End Function

    ''' <summary>
    ''' The body of the e-mail template pcTemplateId.
    ''' </summary>
    Public Function getEmailFormat(ByVal pcTemplateId As String) As BPR00100DTO
        Return List(Of BPR00100DTO)("SELECT CTEMPLATE_ID AS CEMAIL_ID, CTEMPLATE_BODY AS CEMAIL_BODY FROM GSM_EMAIL_TEMPLATE (NOLOCK) WHERE CTEMPLATE_ID = {0}",
                                    pcTemplateId).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Function List(Of E)(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of E)
        Return New R_Db().SqlExecObjectQuery(Of E)(pcQuery, poValues.Select(Function(x) If(x, "")).ToArray())
    End Function

End Class
