Imports R_Common
Imports R_BackEnd

''' <summary>
''' Checks a company user's password against SAM_USER.CPWD, which holds
''' R_Utility.HashPassword(password, lower-case user id).
''' </summary>
Public Class CredentialCls
    ''' <summary>
    ''' Answers whether the user is linked to the company and stored with the hash of the given
    ''' password. It counts SAM_USER_COMPANY rows joined to SAM_USER on user id that match all three
    ''' values, and true means at least one row. Any failure in connecting, querying or converting
    ''' is gathered in R_Exception and thrown after the Try, so the method returns only on success.
    ''' </summary>
    Public Function IsValidCredential(pcConnectionString As String, pcCompanyId As String, pcUserId As String, pcPassword As String) As Boolean
        Dim loEx As New R_Exception
        Dim llValid As Boolean
        Try
            Dim loDb As New R_Db()
            Dim loConn = loDb.GetConnection("", pcConnectionString)
            Dim loCmd = loDb.GetCommand()
            loCmd.CommandText = "SELECT COUNT(*) FROM SAM_USER_COMPANY A INNER JOIN SAM_USER B ON B.CUSER_ID = A.CUSER_ID " &
                "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CUSER_ID = @CUSER_ID AND B.CPWD = @CPWD"
            ' The password is compared only in hashed form, hashed with the user id as given.
            For Each loValue In {New KeyValuePair(Of String, String)("@CCOMPANY_ID", pcCompanyId),
                                 New KeyValuePair(Of String, String)("@CUSER_ID", pcUserId),
                                 New KeyValuePair(Of String, String)("@CPWD", R_Utility.HashPassword(pcPassword, pcUserId))}
                Dim loPar = loDb.GetParameter()
                loPar.ParameterName = loValue.Key
                loPar.Value = loValue.Value
                loCmd.Parameters.Add(loPar)
            Next
            llValid = CInt(loDb.SqlExecQuery(loConn, loCmd, True).Rows(0)(0)) > 0
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return llValid
    End Function
End Class
