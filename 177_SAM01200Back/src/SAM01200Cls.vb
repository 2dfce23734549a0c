Imports R_Common
Imports R_BackEnd
Imports SAM01200Common

''' <summary>
''' What SAM01200's dialogs ask of SAM01200Service: the company's SMTP account, its count of users and
''' the users with their assignment to it.
''' </summary>
Public Class SAM01200Cls
    ''' <summary>
    ''' Returns "" both when the company has no row and when its CSMTP_ID is NULL.
    ''' </summary>
    Public Function getSMTP(pcCompId As String) As String
        Dim loTable As DataTable = _Query("SELECT CSMTP_ID FROM SAM_COMPANIES (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", pcCompId)
        If loTable.Rows.Count = 0 OrElse IsDBNull(loTable.Rows(0)(0)) Then Return ""
        Return CStr(loTable.Rows(0)(0))
    End Function

    Public Function GetUserCompanyCount(pcCompId As String) As Integer
        ' COUNT always yields one row, so Rows(0) exists; an unknown company gives 0.
        Return CInt(_Query("SELECT COUNT(1) AS N FROM SAM_USER_COMPANY (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", pcCompId).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Lists every user, not only assigned ones, ordered by ID. The join matches on the company
    ''' too, so CASSIGNED is non-NULL only for users of this company, and that sets LEXIST. Field(Of
    ''' String) gives Nothing for NULL columns.
    ''' </summary>
    Public Function GetAssignmentUserList(pcCompId As String) As List(Of SAM01200UserDTOnon)
        Return _Query("SELECT U.CUSER_ID, U.CUSER_NAME, U.CPOSITION, U.CEMAIL_ADDRESS, C.CUSER_ID AS CASSIGNED FROM SAM_USER U (NOLOCK) " &
                      "LEFT JOIN SAM_USER_COMPANY C (NOLOCK) ON C.CUSER_ID = U.CUSER_ID AND C.CCOMPANY_ID = @CCOMPANY_ID ORDER BY U.CUSER_ID",
                      "@CCOMPANY_ID", pcCompId).AsEnumerable().Select(Function(r) New SAM01200UserDTOnon With {
                          .CUSER_ID = r.Field(Of String)("CUSER_ID"), .CUSER_NAME = r.Field(Of String)("CUSER_NAME"), .CPOSITION = r.Field(Of String)("CPOSITION"),
                          .CEMAIL_ADDRESS = r.Field(Of String)("CEMAIL_ADDRESS"), .LEXIST = Not IsDBNull(r("CASSIGNED"))}).ToList()
    End Function
End Class
