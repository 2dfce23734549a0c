Imports System.Text.RegularExpressions
Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports GSM05005Common

''' <summary>
''' Translations of the caller's table (GSM05005): the table, its key fields and its code and
''' description fields come from the caller and are checked as plain column names; every value
''' goes as a parameter. A row's key is its key values and code joined by "|".
''' </summary>
Public Class GSM05005Cls
    Inherits R_BusinessObject(Of GSM05005DTO)

    ''' <summary>
    ''' Lets a caller-supplied table or field name into SQL text only when it is a plain identifier:
    ''' a letter or underscore, then letters, digits or underscores. "GSM_PRODUCT" passes, while
    ''' Nothing, "" or "CODE-1" throw ArgumentException.
    ''' </summary>
    Private Shared Function Name(pcName As String) As String
        If pcName Is Nothing OrElse Not Regex.IsMatch(pcName, "^[A-Za-z_][A-Za-z0-9_]*$") Then
            Throw New ArgumentException("Invalid table or field name: " & pcName)
        End If
        Return pcName
    End Function

    ''' <summary>
    ''' Pairs key field n with key value n, keeps their order, and drops the pairs whose field name
    ''' is blank, so a row keyed by two fields yields two pairs; a blank value stays in.
    ''' </summary>
    Private Shared Function Keys(poParam As GSM05005DTO) As List(Of KeyValuePair(Of String, String))
        With poParam
            Return {.cKeyField1, .cKeyField2, .cKeyField3, .cKeyField4, .cKeyField5}.
                Zip({.cKeyValue1, .cKeyValue2, .cKeyValue3, .cKeyValue4, .cKeyValue5}, Function(f, v) New KeyValuePair(Of String, String)(f, v)).
                Where(Function(x) Not String.IsNullOrWhiteSpace(x.Key)).ToList()
        End With
    End Function

    ''' <summary>
    ''' The rows of the caller's table under its key values, with their translation in the foreign
    ''' language ('' when none).
    ''' </summary>
    Public Function getRefreshData(ByVal poParam As GSM05005DTO) As List(Of GSM05005StreamDTO)
        Dim loEx As New R_Exception
        Dim loRtn As List(Of GSM05005StreamDTO) = Nothing
        Try
            Dim loKeys = Keys(poParam)
            ' loArgs is indexed by the {n} placeholders below: {0} the company (the global company
            ' id when set, else the DTO's), {1} the table name, {2} the language, {3} the key
            ' prefix, and {4} onward the key values in key order.
            Dim loArgs As New List(Of Object) From {If(R_BackGlobalVar.COMPANY_ID, poParam.cCompanyId), Name(poParam.cTableName), poParam.cForeignLanguage}
            ' Each key value is followed by "|": with values "A" and "B" the prefix is "A|B|", and
            ' a row with code "X" gets key id "A|B|X", the same form R_Saving writes.
            Dim lcPrefix As String = String.Concat(loKeys.Select(Function(x) x.Value & "|"))
            loArgs.Add(lcPrefix)
            ' The i-th key filters its field against placeholder i + 4, giving " AND A.CFIELD1 =
            ' {4} AND A.CFIELD2 = {5}"; with no keys the WHERE is just 1 = 1.
            Dim lcWhere As String = String.Concat(loKeys.Select(Function(x, i) " AND A." & Name(x.Key) & " = {" & (i + 4) & "}"))
            loArgs.AddRange(loKeys.Select(Function(x) CObj(x.Value)))
            Dim lcQuery As String = "SELECT CONCAT({3}, A." & Name(poParam.cCodeFields) & ") AS cKeyId, A." & poParam.cCodeFields & " AS cCode, A." &
                Name(poParam.cDescField) & " AS cDescription, IFNULL(T.CTRANSLATION, '') AS cTranslation FROM " & poParam.cTableName & " A " &
                "LEFT JOIN GSB_TRANSLATE T ON T.CCOMPANY_ID = {0} AND T.CTABLE_NAME = {1} AND T.CLANG_ID = {2} AND T.CKEY_ID = CONCAT({3}, A." & poParam.cCodeFields & ") " &
                "WHERE 1 = 1" & lcWhere & " ORDER BY A." & poParam.cCodeFields
            loRtn = New R_Db().SqlExecObjectQuery(Of GSM05005StreamDTO)(lcQuery, loArgs.ToArray())
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Protected Overrides Function R_Display(ByVal poEntity As GSM05005DTO) As GSM05005DTO
        ' Reloads the whole list for the key and picks the row whose code matches, returning
        ' Nothing when the code is absent; the passed entity itself is filled and returned.
        Dim loRow = getRefreshData(poEntity).FirstOrDefault(Function(x) x.cCode = poEntity.cCode)
        If loRow Is Nothing Then Return Nothing
        poEntity.cKeyId = loRow.cKeyId
        poEntity.cDescription = loRow.cDescription
        poEntity.cTranslation = loRow.cTranslation
        Return poEntity
    End Function

    ''' <summary>
    ''' Add and edit both store the translation of the row in the foreign language.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As GSM05005DTO, ByVal poCRUDMode As eCRUDMode)
        Dim loEx As New R_Exception
        Try
            With poNewEntity
                ' Built exactly as getRefreshData's key prefix plus the code, so the stored
                ' translation meets that query's join.
                Dim lcKeyId As String = String.Concat(Keys(poNewEntity).Select(Function(x) x.Value & "|")) & .cCode
                Dim loDb As New R_Db()
                Dim loCmd = loDb.GetCommand()
                ' Deleting any existing row first makes add and edit the same, leaving one
                ' translation per company, table, language and key id.
                loCmd.CommandText = "DELETE FROM GSB_TRANSLATE WHERE CCOMPANY_ID = @CCOMPANY_ID AND CTABLE_NAME = @CTABLE_NAME AND CLANG_ID = @CLANG_ID AND CKEY_ID = @CKEY_ID; " &
                    "INSERT INTO GSB_TRANSLATE (CCOMPANY_ID, CTABLE_NAME, CLANG_ID, CKEY_ID, CTRANSLATION, CUPDATE_BY, DUPDATE_DATE) " &
                    "VALUES (@CCOMPANY_ID, @CTABLE_NAME, @CLANG_ID, @CKEY_ID, @CTRANSLATION, @CUPDATE_BY, GETDATE())"
                ' Values line up by index with the parameter names below; the update user falls
                ' back to the create user, and Nothing becomes DBNull.
                Dim laValues As Object() = {If(R_BackGlobalVar.COMPANY_ID, .cCompanyId), .cTableName, .cForeignLanguage, lcKeyId, .cTranslation, If(.cUpdateBy, .cCreateBy)}
                For i = 0 To laValues.Length - 1
                    Dim loDbPar = loDb.GetParameter()
                    loDbPar.ParameterName = {"@CCOMPANY_ID", "@CTABLE_NAME", "@CLANG_ID", "@CKEY_ID", "@CTRANSLATION", "@CUPDATE_BY"}(i)
                    loDbPar.Value = If(laValues(i), DBNull.Value)
                    loCmd.Parameters.Add(loDbPar)
                Next
                loDb.SqlExecNonQuery(loDb.GetConnection(), loCmd, True)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Protected Overrides Sub R_Deleting(ByVal poEntity As GSM05005DTO)
        ' Every delete request fails; translations are only replaced through R_Saving.
        Throw New NotSupportedException("A translation row is not deleted")
    End Sub
End Class
