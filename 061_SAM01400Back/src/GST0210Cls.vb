Imports R_Common
Imports R_BackEnd

''' <summary>
''' The companies' exceptions to the general security policy (GST_COMPANY_SECURITY_POLICY, one
''' row a company, the columns of GST_GENERAL_SECURITY_POLICY) and the companies to choose from.
''' </summary>
Public Class GST0210Cls
    Inherits R_BusinessObject(Of GST0210DTO)

    ''' <summary>
    ''' Shared by the INSERT, the UPDATE and PolicyParameters. Each name must equal a GST0210DTO
    ''' property, because values are found by that name. Names must be separated by exactly ", "
    ''' because the code splits on that string.
    ''' </summary>
    Friend Const C_POLICY_COLUMNS As String = "LMINIMUM_PASSWORD_LENGTH, IMINIMUM_PASSWORD_LENGTH, LMINIMUM_PASSWORD_AGE, IMINIMUM_PASSWORD_AGE, " &
        "LMAXIMUM_PASSWORD_AGE, CMAXIMUM_PASSWORD_AGE_OPTION, IMAXIMUM_PASSWORD_AGE_DAYS, IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, " &
        "IMAXIMUM_PASSWORD_AGE_MONTH, CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE, LENFORCE_PASSWORD_HISTORY, IENFORCE_PASSWORD_HISTORY, " &
        "LCOMPLEXITY, LINCLUDE_LETTER, LINCLUDE_UPPERCASE, LINCLUDE_LOWERCASE, LINCLUDE_NUMBER, LINCLUDE_SPECIAL_CHARACTER, " &
        "LCANNOT_CONTAIN_USER_ID, LACCOUNT_LOCKOUT_DURATION, IACCOUNT_LOCKOUT_DURATION, LACCOUNT_LOCKOUT_THRESHOLD, " &
        "IACCOUNT_LOCKOUT_THRESHOLD, LRESET_ACCOUNT_LOCKOUT_THRESHOLD, IRESET_ACCOUNT_LOCKOUT_THRESHOLD"

    ''' <summary>
    ''' LEFT JOIN keeps an exception whose company is missing from SAM_COMPANIES, which then has no
    ''' name. The trailing space lets ORDER BY or WHERE be appended directly.
    ''' </summary>
    Private Const C_SELECT As String = "SELECT C.CCOMPANY_NAME, P.* FROM GST_COMPANY_SECURITY_POLICY P (NOLOCK) " &
        "LEFT JOIN SAM_COMPANIES C (NOLOCK) ON C.CCOMPANY_ID = P.CCOMPANY_ID "

    Public Function fGetCompanyExceptionList() As List(Of GST0210DTO)
        Return R_Utility.R_ConvertTo(Of GST0210DTO)(_Query(C_SELECT & "ORDER BY P.CCOMPANY_ID")).ToList()
    End Function

    Public Function fGetCompanyList() As List(Of GST0210CompanyDTO)
        Return R_Utility.R_ConvertTo(Of GST0210CompanyDTO)(_Query("SELECT CCOMPANY_ID, CCOMPANY_NAME FROM SAM_COMPANIES (NOLOCK) ORDER BY CCOMPANY_ID")).ToList()
    End Function

    Protected Overrides Function R_Display(poEntity As GST0210DTO) As GST0210DTO
        ' FirstOrDefault gives Nothing when no exception exists for that company.
        Return R_Utility.R_ConvertTo(Of GST0210DTO)(_Query(C_SELECT & "WHERE P.CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", poEntity.CCOMPANY_ID)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Add fails on a company that has its exception already (the table's key).
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GST0210DTO, poCRUDMode As eCRUDMode)
        Dim loPar As List(Of Object) = PolicyParameters(poNewEntity)

        ' The array alternates name and value, as in R_Deleting's call. The key pair is appended
        ' after the 50 policy entries, giving 52 items.
        loPar.AddRange({"@CCOMPANY_ID", poNewEntity.CCOMPANY_ID})
        If poCRUDMode = eCRUDMode.AddMode Then
            ' Replace puts @ before every column after the first, and the literal "@" covers the
            ' first. For example, "LCOMPLEXITY, LINCLUDE_LETTER" becomes "@LCOMPLEXITY,
            ' @LINCLUDE_LETTER".
            _Execute("INSERT INTO GST_COMPANY_SECURITY_POLICY (CCOMPANY_ID, " & C_POLICY_COLUMNS & ") VALUES (@CCOMPANY_ID, @" &
                     C_POLICY_COLUMNS.Replace(", ", ", @") & ")", loPar.ToArray())
        ElseIf poCRUDMode = eCRUDMode.EditMode Then
            ' Each column becomes "col = @col", for example "LCOMPLEXITY = @LCOMPLEXITY".
            ' CCOMPANY_ID stays out of SET and only selects the row. Any other mode runs no
            ' statement.
            _Execute("UPDATE GST_COMPANY_SECURITY_POLICY SET " & String.Join(", ", C_POLICY_COLUMNS.Split({", "}, StringSplitOptions.None).Select(Function(c) c & " = @" & c)) &
                     " WHERE CCOMPANY_ID = @CCOMPANY_ID", loPar.ToArray())
        End If
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GST0210DTO)
        _Execute("DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", poEntity.CCOMPANY_ID)
    End Sub

    ''' <summary>
    ''' Name, value pairs of the policy columns, read from the DTO's properties of the same names.
    ''' </summary>
    Private Shared Function PolicyParameters(poEntity As Object) As List(Of Object)
        Dim loPar As New List(Of Object)
        ' Each of the 25 columns adds two items, giving 50 entries in total.
        For Each lcColumn As String In C_POLICY_COLUMNS.Split({", "}, StringSplitOptions.None)
            loPar.Add("@" & lcColumn)
            ' Reflection on the runtime type reads the property named exactly like the column, so
            ' poEntity can be any object that has those properties.
            loPar.Add(poEntity.GetType().GetProperty(lcColumn).GetValue(poEntity, Nothing))
        Next
        Return loPar
    End Function
End Class
