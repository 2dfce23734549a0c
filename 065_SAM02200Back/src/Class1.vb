Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports SAM02200Common

''' <summary>
''' Business object over the SAM_MAIL_MERGE_TEMPLATE table, keyed by program id, company id and
''' template id. The framework overrides handle delete, display and add/edit, while the public
''' methods list templates and programs and store a template uploaded in chunks.
''' </summary>
Public Class SAM02200Cls
    Inherits R_BusinessObject(Of SAM02200DTO)

    ''' <summary>
    ''' Deletes the row matching the entity's three key fields. Any error is collected in loEx and
    ''' rethrown after the Try, so callers see a database failure as an R_Exception.
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As SAM02200DTO)
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception

        Try
            ' T-SQL accepts DELETE without the FROM keyword, so this removes rows from
            ' SAM_MAIL_MERGE_TEMPLATE.
            lcQuery = "DELETE SAM_MAIL_MERGE_TEMPLATE "
            lcQuery += "WHERE "
            lcQuery += "CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CTEMPLATE_ID = '{2}'"

            ' Each value passes through getSqlString, so a quote inside a key stays within its
            ' literal.
            lcQuery = String.Format(lcQuery, getSqlString(poEntity.CPROGRAM_ID), getSqlString(poEntity.CCOMPANY_ID), getSqlString(poEntity.CTEMPLATE_ID))

            loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Returns the row for the entity's key, or Nothing when none exists. OTEMPLATE_DATA is not in
    ''' the column list, so the returned DTO carries no template bytes; getRecordDocument selects
    ''' all columns instead.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As SAM02200DTO) As SAM02200DTO
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception
        Dim loResult As SAM02200DTO = Nothing

        Try
            lcQuery = "SELECT CCOMPANY_ID, CPROGRAM_ID, CTEMPLATE_ID, CTEMPLATE_NAME, CUPDATE_BY, DUPDATE_DATE, CCREATE_BY, DCREATE_DATE "
            lcQuery += "FROM "
            ' NOLOCK reads without taking shared locks, so the result can include data that other
            ' sessions have not yet committed.
            lcQuery += "SAM_MAIL_MERGE_TEMPLATE (NOLOCK) "

            lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CTEMPLATE_ID = '{2}' "

            lcQuery = String.Format(lcQuery, getSqlString(poEntity.CPROGRAM_ID), getSqlString(poEntity.CCOMPANY_ID), getSqlString(poEntity.CTEMPLATE_ID))
            loResult = loDb.SqlExecObjectQuery(Of SAM02200DTO)(lcQuery).FirstOrDefault()

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Add mode checks that the key is unused and then inserts the row with its template bytes.
    ''' Edit mode sets only the name and the update fields, so the stored bytes and create fields
    ''' keep their values. One connection serves both paths and is released in Finally.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Dim lcQuery As String
        Dim loCmd As DbCommand
        Dim loDb As R_Db
        Dim loEx As New R_Exception
        Dim lcParam As DbParameter
        Dim loResult As SAM02200DTO
        loDb = New R_Db()
        Dim loConn As DbConnection = Nothing
        Try
            loConn = loDb.GetConnection("")
            loCmd = loDb.GetCommand("", 0)

            lcParam = loDb.GetParameter("")

            With poNewEntity

                ' A row that already has the same three key values makes the add fail, with a
                ' message that names only the program id.
                If poCRUDMode = eCRUDMode.AddMode Then
                    lcQuery = "SELECT * "
                    lcQuery += "FROM "
                    lcQuery += "SAM_MAIL_MERGE_TEMPLATE (NOLOCK) "
                    lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CTEMPLATE_ID = '{2}'"
                    lcQuery = String.Format(lcQuery, getSqlString(.CPROGRAM_ID), getSqlString(.CCOMPANY_ID), getSqlString(.CTEMPLATE_ID))

                    loResult = loDb.SqlExecObjectQuery(Of SAM02200DTO)(lcQuery).FirstOrDefault()

                    If loResult Is Nothing = False Then
                        Throw New Exception("Program Id " & .CPROGRAM_ID.Trim & " Already Exist")
                    ElseIf loResult Is Nothing = True Then
                        lcQuery = "INSERT INTO SAM_MAIL_MERGE_TEMPLATE "
                        lcQuery += "(CPROGRAM_ID, CCOMPANY_ID, CTEMPLATE_NAME, OTEMPLATE_DATA, CCREATE_BY, DCREATE_DATE, CTEMPLATE_ID) "
                        lcQuery += "VALUES ('{0}', '{1}', N'{2}', @Param, '{3}', {4}, '{5}')"
                        ' CUSER_ID is written as CCREATE_BY. getDate turns DDATE into a
                        ' CONVERT(DATETIME, ...) expression, so the server must be able to convert
                        ' that string, or the insert fails.
                        lcQuery = String.Format(lcQuery, getSqlString(.CPROGRAM_ID), getSqlString(.CCOMPANY_ID), getSqlString(.CTEMPLATE_NAME), getSqlString(.CUSER_ID), getDate(.DDATE), getSqlString(.CTEMPLATE_ID))

                        loCmd.CommandText = lcQuery
                        loCmd.CommandType = CommandType.Text

                        ' The bytes go in as a binary parameter because formatting a Byte() into
                        ' the text would only produce its type name.
                        With lcParam
                            .ParameterName = "@Param"
                            .DbType = DbType.Binary
                            .Value = poNewEntity.OTEMPLATE_DATA
                        End With
                        loCmd.Parameters.Add(lcParam)

                        loDb.SqlExecNonQuery(loConn, loCmd, False)

                    End If
                ElseIf poCRUDMode = eCRUDMode.EditMode Then
                    lcQuery = "UPDATE SAM_MAIL_MERGE_TEMPLATE "
                    lcQuery += "SET "
                    lcQuery += "CTEMPLATE_NAME = N'{0}', "
                    lcQuery += "CUPDATE_BY = '{1}', "
                    lcQuery += "DUPDATE_DATE = {2} "
                    lcQuery += "WHERE CPROGRAM_ID = '{3}' AND CCOMPANY_ID = '{4}' AND CTEMPLATE_ID = '{5}'"
                    lcQuery = String.Format(lcQuery, getSqlString(.CTEMPLATE_NAME), getSqlString(.CUSER_ID), getDate(.DDATE), getSqlString(.CPROGRAM_ID), getSqlString(.CCOMPANY_ID), getSqlString(.CTEMPLATE_ID))

                    loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)
                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The connection is closed and disposed even when the add or update failed. The error
            ' captured in loEx is rethrown only after this cleanup.
            If loConn Is Nothing = False Then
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
    ''' Lists all templates of one company with their program names. The inner join leaves out any
    ''' template whose CPROGRAM_ID has no SAM_PROGRAM row.
    ''' </summary>
    Public Function getTemplateList(ByVal pcCompId As String) As List(Of SAM02200DTOnon)
        Dim lcQuery As String
        Dim loDB As New R_Db
        Dim loEx As New R_Exception
        Dim loResult As List(Of SAM02200DTOnon) = Nothing
        Try
            lcQuery = "SELECT A.CPROGRAM_ID, A.CCOMPANY_ID, A.CTEMPLATE_ID, A.CTEMPLATE_NAME, A.CUPDATE_BY, A.DUPDATE_DATE, A.CCREATE_BY, A.DCREATE_DATE, B.CPROGRAM_NAME "
            lcQuery += "FROM SAM_MAIL_MERGE_TEMPLATE A (NOLOCK) "
            lcQuery += "INNER JOIN SAM_PROGRAM B "
            lcQuery += "ON B.CPROGRAM_ID = A.CPROGRAM_ID "
            lcQuery += "WHERE A.CCOMPANY_ID = '{0}'"
            lcQuery = String.Format(lcQuery, getSqlString(pcCompId))
            loResult = loDB.SqlExecObjectQuery(Of SAM02200DTOnon)(lcQuery)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Returns the id and name of every row in SAM_PROGRAM, with no company filter.
    ''' </summary>
    Public Function getProgramList() As List(Of ProgramDTO)
        Dim lcQuery As String
        Dim loDB As New R_Db
        Dim loEx As New R_Exception
        Dim loResult As List(Of ProgramDTO) = Nothing
        Try
            lcQuery = "SELECT CPROGRAM_ID, CPROGRAM_NAME "
            lcQuery += "FROM SAM_PROGRAM (NOLOCK) "
            loResult = loDB.SqlExecObjectQuery(Of ProgramDTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Wraps a date string for SQL text: the value x becomes CONVERT(DATETIME, 'x'), with any
    ''' quotes in x doubled first.
    ''' </summary>
    Private Function getDate(ByVal pcDate As String) As String
        getDate = String.Format("CONVERT(DATETIME, '{0}')", getSqlString(pcDate))
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal, for example it's
    ''' becomes it''s. Nothing is returned unchanged, and String.Format then writes it as empty
    ''' text.
    ''' </summary>
    Private Function getSqlString(ByVal pcValue As String) As String
        If pcValue Is Nothing Then
            Return pcValue
        End If
        Return pcValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Stores one chunk of an uploaded file in GST_SPLIT_UPLOAD, under the company, user and GUID
    ''' key plus a sequence number. saveData later passes the same key to the database function that
    ''' fills the template bytes, and _DeleteData removes the chunk rows afterwards.
    ''' </summary>
    Public Sub saveSplitData(ByVal poParam As SplitDTO)
        Dim lcQuery As String
        Dim loCmd As DbCommand = Nothing

        Dim loEx As New R_Exception
        Dim loDb As R_Db
        Dim par1 As DbParameter
        loDb = New R_Db()

        Try
            loCmd = loDb.GetCommand("", 0)
            lcQuery = "INSERT INTO GST_SPLIT_UPLOAD (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISEQ_NO, ODATA) "
            lcQuery += "VALUES('{0}', '{1}', '{2}', {3}, @Data)"

            ' The key fields are trimmed here, so a Nothing key field throws and surfaces through
            ' loEx. _DeleteData trims the same way, so the stored and deleted keys match.
            lcQuery = String.Format(lcQuery, getSqlString(poParam.oKey.CCOMPANY_ID.Trim()), getSqlString(poParam.oKey.CUSER_ID.Trim()), getSqlString(poParam.oKey.CKEY_GUID.Trim()), poParam.ISEQ_NO.ToString().Trim())
            loCmd.CommandText = lcQuery

            par1 = loDb.GetParameter("")
            With par1
                .ParameterName = "@Data"
                .DbType = DbType.Binary
                ' A Nothing chunk is stored as NULL instead of being handed to the parameter as
                ' Nothing.
                .Value = IIf(poParam.ODATA Is Nothing, DBNull.Value, poParam.ODATA)
            End With
            loCmd.Parameters.Add(par1)

            ' The connection is fetched inline rather than kept in a variable, so the Finally
            ' below releases only the command.
            loDb.SqlExecNonQuery(loDb.GetConnection(""), loCmd, True)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Parameters and connection are detached before the command is disposed. loDb is only
            ' set to Nothing, not closed.
            If loCmd Is Nothing = False Then
                loCmd.Parameters.Clear()
                loCmd.Connection = Nothing
                loCmd.Dispose()
                loCmd = Nothing
            End If
            If loDb Is Nothing = False Then
                loDb = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Creates a template from previously uploaded chunks. After the same duplicate check as add
    ''' mode, the INSERT takes OTEMPLATE_DATA from dbo.RFN_CombineByte, called with the OKEY
    ''' company, user and GUID. The chunk rows for that key are then deleted on the same connection.
    ''' SaveFileDTO holds no bytes itself, so saveSplitData must have stored the chunks first.
    ''' </summary>
    Public Sub saveData(ByVal poParam As SaveFileDTO)
        Dim lcQuery As String
        Dim loCmd As DbCommand
        Dim loDb As R_Db

        Dim loEx As New R_Exception

        Dim loConn As DbConnection = Nothing
        Dim loResult As SAM02200DTO

        loDb = New R_Db()

        Try
            loConn = loDb.GetConnection("")
            loCmd = loDb.GetCommand("", 0)

            With poParam

                lcQuery = "SELECT * "
                lcQuery += "FROM "
                lcQuery += "SAM_MAIL_MERGE_TEMPLATE (NOLOCK) "
                lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CTEMPLATE_ID = '{2}' "
                lcQuery = String.Format(lcQuery, getSqlString(.CPROGRAM_ID), getSqlString(.CCOMPANY_ID), getSqlString(.CTEMPLATE_ID))

                loResult = loDb.SqlExecObjectQuery(Of SAM02200DTO)(lcQuery).FirstOrDefault()

                If loResult Is Nothing = False Then
                    Throw New Exception("Program Id " & .CPROGRAM_ID.Trim & " Already Exist")
                Else
                    lcQuery = "INSERT INTO SAM_MAIL_MERGE_TEMPLATE "
                    lcQuery += "(CPROGRAM_ID, CCOMPANY_ID, CTEMPLATE_NAME, OTEMPLATE_DATA, CCREATE_BY, DCREATE_DATE, CTEMPLATE_ID) "
                    ' The placeholders are not in order: {5} to {7} are the split key and {8} is
                    ' the template id, matching the argument order of the String.Format below.
                    lcQuery += "VALUES ('{0}', '{1}', N'{2}', dbo.RFN_CombineByte('{5}','{6}','{7}'), '{3}', {4}, '{8}')"
                    lcQuery = String.Format(lcQuery, getSqlString(.CPROGRAM_ID), getSqlString(.CCOMPANY_ID), getSqlString(.CTEMPLATE_NAME), getSqlString(.CUSER_ID), getDate(.DDATE), getSqlString(.OKEY.CCOMPANY_ID), getSqlString(.OKEY.CUSER_ID), getSqlString(.OKEY.CKEY_GUID), getSqlString(.CTEMPLATE_ID))
                    loCmd.CommandText = lcQuery
                    loCmd.CommandType = CommandType.Text
                    loDb.SqlExecNonQuery(loConn, loCmd, False)
                    ' This runs only after the insert returned without error, so a failed insert
                    ' leaves the chunks in place. If this delete fails, its error is rethrown
                    ' after the new template row has already been written.
                    _DeleteData(loConn, poParam.OKEY)
                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn Is Nothing = False Then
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
    ''' Removes every chunk row for one company, user and GUID key. It uses the caller's connection,
    ''' and its errors are rethrown into saveData's Catch.
    ''' </summary>
    Private Sub _DeleteData(ByVal poConn As DbConnection, ByVal poData As SplitKeyDTO)
        Dim lcQuery As String

        Dim loEx As New R_Exception
        Dim loDb As R_Db

        loDb = New R_Db()

        Try
            lcQuery = "Delete GST_SPLIT_UPLOAD  where CCOMPANY_ID='" & getSqlString(poData.CCOMPANY_ID.Trim) & "' "
            lcQuery += "And CUSER_ID='" & getSqlString(poData.CUSER_ID.Trim) & "' "
            lcQuery += "And CKEY_GUID='" & getSqlString(poData.CKEY_GUID.Trim) & "' "
            loDb.SqlExecNonQuery(lcQuery, poConn, False, 0)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Returns every column of the row for the given key, unlike R_Display, or Nothing when no row
    ''' matches.
    ''' </summary>
    Public Function getRecordDocument(ByVal poParam As SAM02200DTO) As SAM02200DTOnon
        Dim lcQuery As String
        Dim loDB As New R_Db
        Dim loEx As New R_Exception
        Dim loResult As SAM02200DTOnon = Nothing

        Try
            lcQuery = "SELECT * "
            lcQuery += "FROM "
            lcQuery += "SAM_MAIL_MERGE_TEMPLATE (NOLOCK) "
            lcQuery += "WHERE CPROGRAM_ID = '{0}' AND CCOMPANY_ID = '{1}' AND CTEMPLATE_ID = '{2}' "
            lcQuery = String.Format(lcQuery, getSqlString(poParam.CPROGRAM_ID), getSqlString(poParam.CCOMPANY_ID), getSqlString(poParam.CTEMPLATE_ID))


            loResult = loDB.SqlExecObjectQuery(Of SAM02200DTOnon)(lcQuery).FirstOrDefault()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function
End Class

<Serializable>
Public Class cmbDTO
    Inherits R_BackEnd.R_DTOBase
    Public Property CCODE As String

    Public Property CDESC As String
End Class

''' <summary>
''' Mixes table columns with input fields. CUSER_ID and DDATE are not read back from the table; on
''' save they supply CCREATE_BY or CUPDATE_BY and the date expressions. R_Display does not select
''' CPROGRAM_NAME.
''' </summary>
<Serializable>
Public Class SAM02200DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property CCOMPANY_ID As String

    Public Property CPROGRAM_ID As String

    Public Property CPROGRAM_NAME As String

    Public Property CTEMPLATE_ID As String

    Public Property CTEMPLATE_NAME As String

    Public Property OTEMPLATE_DATA As Byte()

    Public Property CUPDATE_BY As String

    Public Property DUPDATE_DATE As Nullable(Of DateTime)

    Public Property CCREATE_BY As String

    Public Property DCREATE_DATE As Nullable(Of DateTime)

    Public Property CUSER_ID As String

    ''' <summary>
    ''' DDATE is text rather than a date because getDate places it into the SQL as a string literal.
    ''' </summary>
    Public Property DDATE As String

End Class

''' <summary>
''' Request for saveData: the template key and name, plus OKEY, which identifies the chunks uploaded
''' through saveSplitData.
''' </summary>
<Serializable>
Public Class SaveFileDTO
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CTEMPLATE_ID As String
    Public Property CTEMPLATE_NAME As String
    Public Property DDATE As String
    Public Property OKEY As SplitKeyDTO
End Class

''' <summary>
''' One uploaded chunk; ISEQ_NO is stored beside the key so that chunks sharing a key stay distinct.
''' </summary>
<Serializable>
Public Class SplitDTO
    Public Property oKey As SplitKeyDTO
    Public Property ISEQ_NO As Integer
    Public Property ODATA As Byte()
End Class

''' <summary>
''' Key shared by the chunks of one upload. All three fields must be non-Nothing because they are
''' trimmed before use.
''' </summary>
<Serializable>
Public Class SplitKeyDTO
    Public Property CCOMPANY_ID As String

    Public Property CUSER_ID As String

    Public Property CKEY_GUID As String
End Class
