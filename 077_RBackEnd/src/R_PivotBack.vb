Imports R_Common
Imports System.Data.Common
''' <summary>
''' Reads and writes pivot templates. A program's default is stored in SAM_TEMPLATE, and per
''' company, user and program copies are stored in SAM_USER_COMPANY_PROGRAM_TEMPLATE.
''' </summary>
Public Class R_PivotBack

    Public Function R_LoadPivotTemplate(ByVal poPivotPar As R_PivotPar) As R_PivotPar
        Dim lcQuery As String
        Dim loPivotPar As New R_PivotPar
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()

        Try
            ' The exact, case-sensitive user id "SYSTEM" selects the program default and ignores
            ' company and template id. In this branch the program id is not trimmed.
            If poPivotPar.CUSER_ID = "SYSTEM" Then
                lcQuery = "SELECT OTEMPLATE_DATA FROM SAM_TEMPLATE "
                lcQuery += "WHERE CPROGRAM_ID = '{0}'"
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CPROGRAM_ID))
            Else
                lcQuery = "SELECT OTEMPLATE_DATA "
                lcQuery += "FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE "
                lcQuery += "WHERE CCOMPANY_ID = '{0}' AND "
                lcQuery += "CUSER_ID = '{1}' AND "
                lcQuery += "CPROGRAM_ID = '{2}' AND "
                lcQuery += "CTEMPLATE_ID = '{3}' "
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID.Trim()), EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CTEMPLATE_ID.Trim()))
            End If

            ' Only OTEMPLATE_DATA is selected. With no matching row, FirstOrDefault returns
            ' Nothing, which replaces the empty R_PivotPar created at the declaration.
            loPivotPar = loDb.SqlExecObjectQuery(Of R_PivotPar)(lcQuery).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loPivotPar
    End Function

    Public Function R_LoadPivotTemplateList(ByVal poPivotPar As R_PivotPar) As List(Of R_PivotPar)
        Dim lcQuery As String
        Dim loPivotTemplateList As New List(Of R_PivotPar)
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()

        Try
            ' Combines three sets. The first is the program default, labelled user SYSTEM and
            ' template DEFAULT, shown as broadcast under the caller's company. The second is the
            ' caller's own templates. The third is other users' broadcast templates in the same
            ' company. Example: for company C1 and user U1, U2's templates appear only if
            ' LTEMPLATE_BROADCAST is '1'.
            lcQuery = "SELECT CCOMPANY_ID = '{0}', CUSER_ID = 'SYSTEM', CPROGRAM_ID, CTEMPLATE_ID = 'DEFAULT', LTEMPLATE_BROADCAST = '1' "
            lcQuery += "FROM SAM_TEMPLATE (NOLOCK) "
            lcQuery += "WHERE CPROGRAM_ID = '{1}' "
            lcQuery += "UNION ALL "
            lcQuery += "SELECT CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CTEMPLATE_ID, LTEMPLATE_BROADCAST "
            lcQuery += "FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE (NOLOCK) "
            lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CUSER_ID = '{2}' AND CPROGRAM_ID = '{1}' "
            lcQuery += "UNION ALL "
            lcQuery += "SELECT CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CTEMPLATE_ID, LTEMPLATE_BROADCAST "
            lcQuery += "FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE (NOLOCK) "
            lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CUSER_ID <> '{2}' AND CPROGRAM_ID = '{1}' AND LTEMPLATE_BROADCAST = '1' "
            ' Placeholder {0} is the trimmed company, {1} the trimmed program and {2} the user,
            ' which is not trimmed. Their order differs from the column order in the SQL.
            lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID))

            loPivotTemplateList = loDb.SqlExecObjectQuery(Of R_PivotPar)(lcQuery)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loPivotTemplateList
    End Function

    Public Sub R_DeletePivotTemplate(ByVal poPivotPar As R_PivotPar)
        Dim loDb As New R_Db
        Dim loEx As New R_Exception()
        Dim lcQuery As String

        Try
            ' Only user templates are removed; the SAM_TEMPLATE default is never touched. Nothing
            ' checks that a row was actually deleted.
            lcQuery = "DELETE SAM_USER_COMPANY_PROGRAM_TEMPLATE "
            lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CUSER_ID = '{1}' AND CPROGRAM_ID = '{2}' AND CTEMPLATE_ID = '{3}'"
            lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID.Trim()), EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CTEMPLATE_ID.Trim()))

            loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Sub R_SavePivotTemplate(ByVal poPivotPar As R_PivotPar, ByVal pcMode As String)
        Dim lcQuery As String = ""
        Dim loDb As New R_Db
        Dim loEx As New R_Exception
        Dim loCmd As DbCommand
        Dim loParam As DbParameter
        Dim loConn As DbConnection = Nothing
        Dim lcExistingData As String

        Try
            loConn = loDb.GetConnection("")
            If pcMode = "ADD" Then
                lcQuery = "SELECT * FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE (NOLOCK) "
                lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CUSER_ID = '{2}' AND CTEMPLATE_ID = '{3}' "
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID.Trim()), EscapeSqlText(poPivotPar.CTEMPLATE_ID.Trim()))

                ' The first result, read as a String, stands for an existing row. Nothing or blank
                ' counts as none.
                lcExistingData = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault()

                ' ADD refuses a key that already exists and raises EBC017.
                If Not String.IsNullOrWhiteSpace(lcExistingData) Then
                    Throw New Exception(R_ExternalException.R_GetClassError("EBC017", "", "", "").ErrDescp)
                End If

                lcQuery = "INSERT INTO SAM_USER_COMPANY_PROGRAM_TEMPLATE "
                lcQuery += "(CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CTEMPLATE_ID, LTEMPLATE_BROADCAST, OTEMPLATE_DATA, CCREATE_BY, DCREATE_DATE) "
                lcQuery += "VALUES ('{0}', '{1}', '{2}', '{3}', '{4}', @Param, '{5}', GETDATE())"
                ' LTEMPLATE_BROADCAST is written as '1' or '0'. The creation date comes from the
                ' database server clock via GETDATE.
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID.Trim()), EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CTEMPLATE_ID.Trim()), IIf(poPivotPar.LTEMPLATE_BROADCAST = True, 1, 0).ToString.Trim(), EscapeSqlText(poPivotPar.CBY.Trim()))
            ElseIf pcMode = "EDIT" Then
                lcQuery = "SELECT * FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE (NOLOCK) "
                lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CUSER_ID = '{2}' AND CTEMPLATE_ID = '{3}' "
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID.Trim()), EscapeSqlText(poPivotPar.CTEMPLATE_ID.Trim()))

                lcExistingData = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault()

                ' EDIT requires the row to exist and raises EBC018 otherwise.
                If String.IsNullOrWhiteSpace(lcExistingData) Then
                    Throw New Exception(R_ExternalException.R_GetClassError("EBC018", "", "", "").ErrDescp)
                End If

                lcQuery = "UPDATE SAM_USER_COMPANY_PROGRAM_TEMPLATE "
                lcQuery += "SET LTEMPLATE_BROADCAST = '{0}', "
                lcQuery += "OTEMPLATE_DATA = @Param, "
                lcQuery += "CUPDATE_BY = '{1}', "
                lcQuery += "DUPDATE_DATE = GETDATE() "
                lcQuery += "WHERE CCOMPANY_ID = '{2}' AND CUSER_ID = '{3}' AND CPROGRAM_ID = '{4}' AND CTEMPLATE_ID = '{5}' "
                lcQuery = String.Format(lcQuery, IIf(poPivotPar.LTEMPLATE_BROADCAST = True, 1, 0).ToString.Trim(), EscapeSqlText(poPivotPar.CBY.Trim()), EscapeSqlText(poPivotPar.CCOMPANY_ID.Trim()), EscapeSqlText(poPivotPar.CUSER_ID.Trim()), EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()), EscapeSqlText(poPivotPar.CTEMPLATE_ID.Trim()))
            ElseIf pcMode = "INITPIVOT" Then
                ' INITPIVOT seeds the program's PIVOT default once, with creator SYSTEM. A second
                ' attempt finds the row and raises EBC017.
                lcQuery = "SELECT * FROM SAM_TEMPLATE (NOLOCK) "
                lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CTEMPLATE_TYPE = 'PIVOT' "
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()))

                lcExistingData = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault()

                If Not String.IsNullOrWhiteSpace(lcExistingData) Then
                    Throw New Exception(R_ExternalException.R_GetClassError("EBC017", "", "", "").ErrDescp)
                End If

                lcQuery = "INSERT INTO SAM_TEMPLATE "
                lcQuery += "(CPROGRAM_ID, CTEMPLATE_TYPE, OTEMPLATE_DATA, CCREATE_BY, DCREATE_DATE) "
                lcQuery += "VALUES "
                lcQuery += "('{0}', 'PIVOT', @Param, 'SYSTEM', GETDATE())"
                lcQuery = String.Format(lcQuery, EscapeSqlText(poPivotPar.CPROGRAM_ID.Trim()))
            End If

            ' The template bytes are bound through the @Param parameter instead of being formatted
            ' into the SQL text like the other values.
            loCmd = loDb.GetCommand("", 0)
            loCmd.CommandText = lcQuery
            loCmd.CommandType = CommandType.Text

            loParam = loDb.GetParameter("")
            With loParam
                .ParameterName = "@Param"
                .DbType = DbType.Binary
                ' A Nothing template is stored as DBNull.
                .Value = CType(IIf(poPivotPar.OTEMPLATE_DATA Is Nothing, DBNull.Value, poPivotPar.OTEMPLATE_DATA), Object)
            End With
            loCmd.Parameters.Add(loParam)

            loDb.SqlExecNonQuery(loConn, loCmd, False)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' This runs whether the save succeeded or failed; any error is raised afterwards by
            ' ThrowExceptionIfErrors.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Same quote doubling used for every text value formatted into this class's SQL. A value a'b
    ''' is sent as a''b.
    ''' </summary>
    Private Shared Function EscapeSqlText(pcValue As String) As String
        If pcValue Is Nothing Then
            Return pcValue
        End If
        Return pcValue.Replace("'", "''")
    End Function

End Class
