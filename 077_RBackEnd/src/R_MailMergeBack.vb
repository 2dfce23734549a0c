Imports R_Common
Public Class R_MailMergeBack

    ''' <summary>
    ''' Get all template that posible in program
    ''' </summary>
    ''' <param name="poMailMergePar"></param>
    ''' <returns></returns>
    Public Function R_LoadMailMergeTemplateList(ByVal poMailMergePar As R_Common.R_MailMergePar) As List(Of R_Common.R_MailMergePar)
        Dim lcQuery As String
        Dim loMailMergeList As List(Of R_Common.R_MailMergePar) = Nothing
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()

        Try
            lcQuery = "SELECT A.CCOMPANY_ID, A.CPROGRAM_ID, A.CTEMPLATE_ID, A.CTEMPLATE_NAME "
            lcQuery += "FROM SAM_MAIL_MERGE_TEMPLATE A (NOLOCK) "
            ' Company and program ids are escaped but not trimmed here, unlike the template id in
            ' R_LoadMailMergeDoc.
            lcQuery += "WHERE A.CCOMPANY_ID = '{0}' AND A.CPROGRAM_ID = '{1}'"
            lcQuery = String.Format(lcQuery, EscapeSqlText(poMailMergePar.CCOMPANY_ID), EscapeSqlText(poMailMergePar.CPROGRAM_ID))

            ' OTEMPLATE_DATA is not selected, so list entries carry only ids and names. The
            ' template bytes are fetched one at a time by R_LoadMailMergeDoc.
            loMailMergeList = loDb.SqlExecObjectQuery(Of R_Common.R_MailMergePar)(lcQuery)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loMailMergeList
    End Function

    ''' <summary>
    ''' Get data binary of template from database
    ''' </summary>
    ''' <param name="poMailMergePar"></param>
    ''' <returns></returns>
    Public Function R_LoadMailMergeDoc(ByVal poMailMergePar As R_Common.R_MailMergePar) As Byte()
        Dim lcQuery As String
        Dim loMailMerge As R_Common.R_MailMergePar
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()
        Dim laMailMerge As Byte() = Nothing

        Try
            lcQuery = "SELECT A.CCOMPANY_ID, A.CPROGRAM_ID, A.CTEMPLATE_ID, A.CTEMPLATE_NAME, A.OTEMPLATE_DATA "
            lcQuery += "FROM SAM_MAIL_MERGE_TEMPLATE A (NOLOCK) "
            lcQuery += "WHERE A.CCOMPANY_ID = '{0}' AND A.CPROGRAM_ID = '{1}' AND A.CTEMPLATE_ID = '{2}'"
            lcQuery = String.Format(lcQuery, EscapeSqlText(poMailMergePar.CCOMPANY_ID), EscapeSqlText(poMailMergePar.CPROGRAM_ID), EscapeSqlText(poMailMergePar.CTEMPLATE_ID.Trim()))

            ' FirstOrDefault yields Nothing when no template matches. In that case the method
            ' returns Nothing rather than raising an error.
            loMailMerge = loDb.SqlExecObjectQuery(Of R_Common.R_MailMergePar)(lcQuery).FirstOrDefault()

            If loMailMerge IsNot Nothing Then
                ' Only the binary column is handed back; the other selected columns are discarded.
                laMailMerge = loMailMerge.OTEMPLATE_DATA
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return laMailMerge
    End Function

    ''' <summary>
    ''' Doubles single quotes so values stay inside their quoted literals, for example a'b becomes
    ''' a''b. Nothing passes through unchanged.
    ''' </summary>
    Private Shared Function EscapeSqlText(pcValue As String) As String
        If pcValue Is Nothing Then
            Return pcValue
        End If
        Return pcValue.Replace("'", "''")
    End Function

End Class
