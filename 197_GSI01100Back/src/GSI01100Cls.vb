Imports R_BackEnd
Imports GSI01100Common

''' <summary>
''' The approval log (GST_ACTIVITY_APPROVAL_LOG, written when an activity is approved): its groups
''' (GSM_ACTIVITY_APPROVAL.CAPV_LOG_GRP, named in the code class _GS_APV_LOG_GRP) and its rows by
''' group, activity, approver and date range, or for one reference. {0}, {1}, ... in a statement
''' are the values given after it.
''' </summary>
Public Class GSI01100Cls

    Public Function getComboList(ByVal poParam As GSI01100DTO) As List(Of GSI01100ComboboxDTO)
        Return List(Of GSI01100ComboboxDTO)("SELECT DISTINCT A.CAPV_LOG_GRP AS cCode, ISNULL(C.CNAME, A.CAPV_LOG_GRP) AS cDescription FROM GSM_ACTIVITY_APPROVAL A " &
                                            "LEFT JOIN GSB_CODE_INFO C ON C.CCLASS_ID = '_GS_APV_LOG_GRP' AND C.CLANG_ID = {1} AND C.CCODE = A.CAPV_LOG_GRP " &
                                            "WHERE A.CCOMPANY_ID = {0} AND ISNULL(A.CAPV_LOG_GRP, '') <> '' ORDER BY A.CAPV_LOG_GRP", poParam.cCompanyId, poParam.cLangId)
    End Function

    ''' <summary>
    ''' An empty activity, user, reference or date sets no bound.
    ''' </summary>
    Public Function getLogByModule(ByVal poParam As GSI01100DTO) As List(Of GSI01100StreamingDTO)
        With poParam
            Return List(Of GSI01100StreamingDTO)("EXEC RSP_GS_GET_APPROVAL_LOG {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}",
                                                 .cCompanyId, .cLangId, .cModule, .cApprovalCode, .cUserId, .cFromDate, .cToDate, .cReferenceNo)
        End With
    End Function

    ''' <summary>
    ''' The log of one reference only: without one there is nothing to show.
    ''' </summary>
    Public Function getLogByReference(ByVal poParam As GSI01100DTO) As List(Of GSI01100StreamingDTO)
        If String.IsNullOrWhiteSpace(poParam.cReferenceNo) Then Return New List(Of GSI01100StreamingDTO)
        Return getLogByModule(New GSI01100DTO With {.cCompanyId = poParam.cCompanyId, .cLangId = poParam.cLangId, .cReferenceNo = poParam.cReferenceNo})
    End Function

    ''' <summary>
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Function List(Of T)(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of T)
        Return New R_Db().SqlExecObjectQuery(Of T)(pcQuery, poValues.Select(Function(x) If(x, "")).ToArray())
    End Function

End Class
