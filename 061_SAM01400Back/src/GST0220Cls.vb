Imports R_Common
Imports R_BackEnd

''' <summary>
''' The users' exceptions to the maximum password age (GST_USER_SECURITY_POLICY, one row a user)
''' and the users to choose from.
''' </summary>
Public Class GST0220Cls
    Inherits R_BusinessObject(Of GST0220DTO)

    ''' <summary>
    ''' The select list ends in a trailing space, so callers append "ORDER BY" or "WHERE" straight
    ''' onto it. The LEFT JOIN keeps an exception row even when its user is missing from SAM_USER;
    ''' that row comes back with no CUSER_NAME.
    ''' </summary>
    Private Const C_SELECT As String = "SELECT P.CUSER_ID, U.CUSER_NAME, P.LMAXIMUM_PASSWORD_AGE, P.CMAXIMUM_PASSWORD_AGE_OPTION, " &
        "P.IMAXIMUM_PASSWORD_AGE_DAYS, P.IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, P.IMAXIMUM_PASSWORD_AGE_MONTH, " &
        "P.CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE FROM GST_USER_SECURITY_POLICY P (NOLOCK) " &
        "LEFT JOIN SAM_USER U (NOLOCK) ON U.CUSER_ID = P.CUSER_ID "

    Public Function fGetUserExceptionList() As List(Of GST0220DTO)
        ' R_ConvertTo builds one GST0220DTO from each table row, and the list is ordered by user
        ' id.
        Return R_Utility.R_ConvertTo(Of GST0220DTO)(_Query(C_SELECT & "ORDER BY P.CUSER_ID")).ToList()
    End Function

    Public Function fGetUserList() As List(Of GST0220UserDTO)
        ' The user list is read on its own and is not filtered against the exceptions. It can
        ' therefore offer a user who already has a row, and an Add for that user fails on the key.
        Return R_Utility.R_ConvertTo(Of GST0220UserDTO)(_Query("SELECT CUSER_ID, CUSER_NAME FROM SAM_USER (NOLOCK) ORDER BY CUSER_ID")).ToList()
    End Function

    Protected Overrides Function R_Display(poEntity As GST0220DTO) As GST0220DTO
        ' FirstOrDefault returns Nothing when the user has no exception row.
        Return R_Utility.R_ConvertTo(Of GST0220DTO)(_Query(C_SELECT & "WHERE P.CUSER_ID = @CUSER_ID", "@CUSER_ID", poEntity.CUSER_ID)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Add fails on a user who has an exception already (the table's key).
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GST0220DTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' Names and values alternate in pairs because _Command reads them two at a time. The
            ' same array serves both the INSERT and the UPDATE.
            Dim loPar As Object() = {"@CUSER_ID", .CUSER_ID, "@LAGE", .LMAXIMUM_PASSWORD_AGE, "@COPTION", .CMAXIMUM_PASSWORD_AGE_OPTION,
                                     "@IDAYS", .IMAXIMUM_PASSWORD_AGE_DAYS, "@IDAY", .IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH,
                                     "@IMONTH", .IMAXIMUM_PASSWORD_AGE_MONTH, "@CDATE", .CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE}
            ' Any mode other than Add or Edit runs no statement.
            If poCRUDMode = eCRUDMode.AddMode Then
                _Execute("INSERT INTO GST_USER_SECURITY_POLICY (CUSER_ID, LMAXIMUM_PASSWORD_AGE, CMAXIMUM_PASSWORD_AGE_OPTION, IMAXIMUM_PASSWORD_AGE_DAYS, " &
                         "IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, IMAXIMUM_PASSWORD_AGE_MONTH, CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE) " &
                         "VALUES (@CUSER_ID, @LAGE, @COPTION, @IDAYS, @IDAY, @IMONTH, @CDATE)", loPar)
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                ' CUSER_ID is only the row key here and is never changed. If no row matches, zero
                ' rows change, and the count _Execute returns is ignored.
                _Execute("UPDATE GST_USER_SECURITY_POLICY SET LMAXIMUM_PASSWORD_AGE = @LAGE, CMAXIMUM_PASSWORD_AGE_OPTION = @COPTION, " &
                         "IMAXIMUM_PASSWORD_AGE_DAYS = @IDAYS, IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH = @IDAY, IMAXIMUM_PASSWORD_AGE_MONTH = @IMONTH, " &
                         "CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = @CDATE WHERE CUSER_ID = @CUSER_ID", loPar)
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GST0220DTO)
        ' Deleting a user who has no exception row affects zero rows and raises nothing here.
        _Execute("DELETE FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID = @CUSER_ID", "@CUSER_ID", poEntity.CUSER_ID)
    End Sub
End Class
