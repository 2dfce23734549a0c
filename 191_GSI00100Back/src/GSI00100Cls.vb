Imports R_BackEnd
Imports GSI00100Common

''' <summary>
''' The audit history (GST_AUDIT_LOG, one row a changed field, with its tables, groups and fields in
''' GST_AUDIT_TABLE, GST_AUDIT_GROUP and GST_AUDIT_FIELD): the filter combos and the log found by the
''' filters or for one record. {0}, {1}, ... in a statement are the values given after it.
''' </summary>
Public Class GSI00100Cls

    Public Function GetCmbGroup() As List(Of CmbDTO)
        Return List(Of CmbDTO)("SELECT CGROUP_ID AS CCODE, CGROUP_NAME AS CVALUE FROM GST_AUDIT_GROUP ORDER BY CGROUP_ID")
    End Function

    ''' <summary>
    ''' The fields that have changes in the company's log.
    ''' </summary>
    Public Function GetCmbByField(ByVal pcCompanyId As String) As List(Of CmbDTO)
        Return List(Of CmbDTO)("SELECT DISTINCT A.CFIELD_ID AS CCODE, ISNULL(F.CFIELD_NAME, A.CFIELD_ID) AS CVALUE FROM GST_AUDIT_LOG A " &
                               "LEFT JOIN GST_AUDIT_FIELD F ON F.CTABLE_ID = A.CTABLE_ID AND F.CFIELD_ID = A.CFIELD_ID WHERE A.CCOMPANY_ID = {0} ORDER BY A.CFIELD_ID", pcCompanyId)
    End Function

    Public Function GetCmbUser() As List(Of CmbDTO)
        Return List(Of CmbDTO)("SELECT CUSER_ID AS CCODE, CUSER_NAME AS CVALUE FROM SAM_USER ORDER BY CUSER_ID")
    End Function

    Public Function GetCmbProgram() As List(Of CmbDTO)
        Return List(Of CmbDTO)("SELECT CPROGRAM_ID AS CCODE, CPROGRAM_NAME AS CVALUE FROM SAM_PROGRAM ORDER BY CPROGRAM_ID")
    End Function

    ''' <summary>
    ''' An empty list or date sets no bound.
    ''' </summary>
    Public Function GetAuditHistory(ByVal poParam As ParameterDTO) As List(Of GSI00100DTOnon)
        With poParam
            Return List(Of GSI00100DTOnon)("EXEC RSP_GS_GET_AUDIT_HISTORY {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}",
                                           .CCOMPANY_ID, .CGROUP_LIST, .CFIELD_LIST, .CDATE_FROM, .CDATE_TO, .CUSER_LIST, .CACTION_LIST, .CPROGRAM_LIST)
        End With
    End Function

    ''' <summary>
    ''' The log of one record of a table: its key values as the log keeps them ("v1|v2"), equal to
    ''' CPK_FILTER, or, with CFILTER_MODE "LIKE", matching it as a LIKE pattern.
    ''' </summary>
    Public Function GetAuditHistoryByPK(ByVal poParam As ParameterDTO) As List(Of GSI00100DTOnon)
        With poParam
            Return List(Of GSI00100DTOnon)("EXEC RSP_GS_GET_AUDIT_HISTORY_BY_PK {0}, {1}, {2}, {3}", .CCOMPANY_ID, .CTABLE_ID, .CFILTER_MODE, .CPK_FILTER)
        End With
    End Function

    ''' <summary>
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Function List(Of T)(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of T)
        Return New R_Db().SqlExecObjectQuery(Of T)(pcQuery, poValues.Select(Function(x) If(x, "")).ToArray())
    End Function

End Class
