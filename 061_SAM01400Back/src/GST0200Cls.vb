' Reads and updates the general security policy table through the overrides of R_BusinessObject
' for GST0200DTO. R_Display reads the first row, R_Saving writes every policy column back in edit
' mode, and R_Deleting does nothing. Both working methods gather any exception into an R_Exception
' and throw it only after their work and cleanup are done. The two methods share no state, so the
' framework may call them in any order.
Imports R_Common
Imports R_BackEnd
Imports System.Data.Common

Public Class GST0200Cls
    Inherits R_BusinessObject(Of GST0200DTO)

    ''' <summary>
    ''' The body is empty, so a delete request leaves the table unchanged and raises no error.
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As GST0200DTO)
    End Sub

    ''' <summary>
    ''' poEntity is not used to filter. Every column is selected without shared locks (NOLOCK), and
    ''' FirstOrDefault maps the first row to the DTO, or returns Nothing when the table is empty.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As GST0200DTO) As GST0200DTO
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db
        Dim loResult As GST0200DTO

        Try
            lcQuery = "SELECT * "
            lcQuery += "FROM "
            lcQuery += "GST_GENERAL_SECURITY_POLICY (NOLOCK) "

            loResult = loDb.SqlExecObjectQuery(Of GST0200DTO)(lcQuery).FirstOrDefault

        Catch ex As Exception
            ' The exception is stored rather than rethrown here, so it reaches the caller only
            ' through ThrowExceptionIfErrors below.
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Only EditMode runs any SQL. Any other mode falls through the If and returns without writing
    ''' or raising an error.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As GST0200DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection

        Try
            ' The same connection is passed to SqlExecNonQuery, and the Finally block below closes
            ' and disposes it.
            loConn = loDb.GetConnection("")

            With loDb

                If poCRUDMode = R_Common.eCRUDMode.EditMode Then
                    ' There is no WHERE clause, so every row in the table receives these values.
                    ' This matches R_Display, which reads only the first row.
                    lcQuery = "UPDATE GST_GENERAL_SECURITY_POLICY "
                    lcQuery += "SET "
                    lcQuery += "LMINIMUM_PASSWORD_LENGTH = {0}, "
                    lcQuery += "IMINIMUM_PASSWORD_LENGTH = {1}, "
                    lcQuery += "LMINIMUM_PASSWORD_AGE = {2}, "
                    lcQuery += "IMINIMUM_PASSWORD_AGE = {3}, "
                    lcQuery += "LMAXIMUM_PASSWORD_AGE = {4}, "
                    lcQuery += "CMAXIMUM_PASSWORD_AGE_OPTION = '{5}', "
                    lcQuery += "IMAXIMUM_PASSWORD_AGE_DAYS = {6}, "
                    lcQuery += "IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH = {7}, "
                    lcQuery += "IMAXIMUM_PASSWORD_AGE_MONTH = {8}, "
                    ' Placeholder {24} is out of sequence here because the effective date is the
                    ' last argument of String.Format. If you add a column, keep the placeholder
                    ' numbers and the argument order matched.
                    lcQuery += "CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = '{24}', "
                    lcQuery += "LENFORCE_PASSWORD_HISTORY = {9}, "
                    lcQuery += "IENFORCE_PASSWORD_HISTORY = {10}, "
                    lcQuery += "LCOMPLEXITY = {11}, "
                    lcQuery += "LINCLUDE_LETTER = {12}, "
                    lcQuery += "LINCLUDE_UPPERCASE = {13}, "
                    lcQuery += "LINCLUDE_LOWERCASE = {14}, "
                    lcQuery += "LINCLUDE_NUMBER = {15}, "
                    lcQuery += "LINCLUDE_SPECIAL_CHARACTER = {16}, "
                    lcQuery += "LCANNOT_CONTAIN_USER_ID = {17}, "
                    lcQuery += "LACCOUNT_LOCKOUT_DURATION = {18}, "
                    lcQuery += "IACCOUNT_LOCKOUT_DURATION = {19}, "
                    lcQuery += "LACCOUNT_LOCKOUT_THRESHOLD = {20}, "
                    lcQuery += "IACCOUNT_LOCKOUT_THRESHOLD = {21}, "
                    lcQuery += "LRESET_ACCOUNT_LOCKOUT_THRESHOLD = {22}, "
                    lcQuery += "IRESET_ACCOUNT_LOCKOUT_THRESHOLD = {23}"

                    ' Each Boolean flag becomes 1 or 0 through IIf, so LCOMPLEXITY = True yields
                    ' "LCOMPLEXITY = 1". Numbers are inserted as they are. The two string values
                    ' sit inside quotes and have each single quote doubled, so O'X is written as
                    ' 'O''X'.
                    lcQuery = String.Format(lcQuery, _
                                            IIf(poNewEntity.LMINIMUM_PASSWORD_LENGTH = True, 1, 0), _
                                            poNewEntity.IMINIMUM_PASSWORD_LENGTH, _
                                            IIf(poNewEntity.LMINIMUM_PASSWORD_AGE = True, 1, 0), _
                                            poNewEntity.IMINIMUM_PASSWORD_AGE, _
                                            IIf(poNewEntity.LMAXIMUM_PASSWORD_AGE = True, 1, 0), _
                                            Replace(CStr(poNewEntity.CMAXIMUM_PASSWORD_AGE_OPTION), "'", "''"), _
                                            poNewEntity.IMAXIMUM_PASSWORD_AGE_DAYS, _
                                            poNewEntity.IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH, _
                                            poNewEntity.IMAXIMUM_PASSWORD_AGE_MONTH, _
                                            IIf(poNewEntity.LENFORCE_PASSWORD_HISTORY = True, 1, 0), _
                                            poNewEntity.IENFORCE_PASSWORD_HISTORY, _
                                            IIf(poNewEntity.LCOMPLEXITY = True, 1, 0), _
                                            IIf(poNewEntity.LINCLUDE_LETTER = True, 1, 0), _
                                            IIf(poNewEntity.LINCLUDE_UPPERCASE = True, 1, 0), _
                                            IIf(poNewEntity.LINCLUDE_LOWERCASE = True, 1, 0), _
                                            IIf(poNewEntity.LINCLUDE_NUMBER = True, 1, 0), _
                                            IIf(poNewEntity.LINCLUDE_SPECIAL_CHARACTER = True, 1, 0), _
                                            IIf(poNewEntity.LCANNOT_CONTAIN_USER_ID = True, 1, 0), _
                                            IIf(poNewEntity.LACCOUNT_LOCKOUT_DURATION = True, 1, 0), _
                                            poNewEntity.IACCOUNT_LOCKOUT_DURATION, _
                                            IIf(poNewEntity.LACCOUNT_LOCKOUT_THRESHOLD = True, 1, 0), _
                                            poNewEntity.IACCOUNT_LOCKOUT_THRESHOLD, _
                                            IIf(poNewEntity.LRESET_ACCOUNT_LOCKOUT_THRESHOLD = True, 1, 0), _
                                            poNewEntity.IRESET_ACCOUNT_LOCKOUT_THRESHOLD, _
                                            Replace(CStr(poNewEntity.CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE), "'", "''"))
                    loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)

                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' loConn stays Nothing if GetConnection threw, and this check keeps the Finally block
            ' from failing in that case. Close runs only on a connection that is not already
            ' closed, and Dispose always follows.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        ' This runs after the connection is released, so a failed update never leaves the
        ' connection open while the error propagates.
        loEx.ThrowExceptionIfErrors()

    End Sub

End Class
