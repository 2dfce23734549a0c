Imports R_BackEnd
Imports GSI00200Common

''' <summary>
''' The changes log (GST_AUDIT_LOG): the modules of the programs, the changes made by a program (and
''' table) in a date range, and the changes of one record found by its key and reference values.
''' {0}, {1}, ... in a statement are the values given after it.
''' </summary>
Public Class GSI00200Cls

    Public Function getListCombo(ByVal poParam As GSI00200DTO) As List(Of GSI00200StreamingDTO)
        Return List(Of GSI00200StreamingDTO)("SELECT DISTINCT CMODULE_ID AS cCodeModule, CMODULE_NAME AS cDescModule FROM SAM_PROGRAM " &
                                             "WHERE ISNULL(CMODULE_ID, '') <> '' ORDER BY CMODULE_ID")
    End Function

    ''' <summary>
    ''' An empty table or date sets no bound.
    ''' </summary>
    Public Function getGridList(ByVal poParam As GSI00200DTO) As List(Of GSI00200StreamingDTO)
        With poParam
            Return List(Of GSI00200StreamingDTO)("EXEC RSP_GS_GET_CHANGES_LOG {0}, {1}, {2}, {3}, {4}, {5}",
                                                 .cCompanyId, .cLangId, .cProgramId, .cTableId, .cFromDate, .cToDate)
        End With
    End Function

    ''' <summary>
    ''' The log keeps a record's key and reference values joined by "|"; the values given are joined
    ''' the same way, blank ones left out.
    ''' </summary>
    Public Function getGridByReference(ByVal poParam As GSI00200DTO) As List(Of RSP_GET_CHGBYREF_DTO)
        Dim Joined = Function(poValues As List(Of String)) String.Join("|", poValues.Where(Function(x) Not String.IsNullOrWhiteSpace(x)))
        With poParam
            Return List(Of RSP_GET_CHGBYREF_DTO)("EXEC RSP_GET_CHGBYREF {0}, {1}, {2}, {3}, {4}",
                                                 .cCompanyId, .cGroupId, Joined(.cKeyValues), Joined(.cReferenceValues), .cLangId)
        End With
    End Function

    ''' <summary>
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Function List(Of T)(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of T)
        Return New R_Db().SqlExecObjectQuery(Of T)(pcQuery, poValues.Select(Function(x) If(x, "")).ToArray())
    End Function

End Class
