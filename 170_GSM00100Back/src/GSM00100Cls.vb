Imports System.Data.Common
Imports System.Net.Mail
Imports R_BackEnd
Imports R_Common
Imports GSM00100Common

''' <summary>
''' Business object of the SMTP settings (GSM_SMTP_CONFIG, keyed by SMTP ID): the list, get, add,
''' edit and delete of GSM00100, the check that a setting is in use, and a test message.
''' </summary>
Public Class GSM00100Cls
    Inherits R_BusinessObject(Of GSM00100DTO)

    ''' <summary>
    ''' Ends in a space so callers can append "ORDER BY" or "WHERE" directly. The port is read from
    ''' the numeric ISMTP_PORT and the password is selected too; _ToDTO turns each row into a
    ''' GSM00100DTO.
    ''' </summary>
    Private Const C_SELECT As String = "SELECT CSMTP_ID, CSMTP_SERVER, ISMTP_PORT, CGENERAL_EMAIL_ADDRESS, CSMTP_CREDENTIAL_USER, CSMTP_CREDENTIAL_PASSWORD, LSUPPORT_SSL, " &
                                       "CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE FROM GSM_SMTP_CONFIG (NOLOCK) "

    Public Function getSMTPList() As List(Of GSM00100DTOnon)
        ' Each row goes through _ToDTO and is then copied into GSM00100DTOnon, which has no
        ' password or audit fields, so the streamed list carries neither.
        Return (From loRow As DataRow In _Query(C_SELECT & "ORDER BY CSMTP_ID").Rows
                Let loDto = _ToDTO(loRow)
                Select New GSM00100DTOnon With {.CSMTP_ID = loDto.CSMTP_ID, .CSMTP_SERVER = loDto.CSMTP_SERVER, .CSMTP_PORT = loDto.CSMTP_PORT,
                                                .CGENERAL_EMAIL_ADDRESS = loDto.CGENERAL_EMAIL_ADDRESS, .CSMTP_CREDENTIAL_USER = loDto.CSMTP_CREDENTIAL_USER,
                                                .LSUPPORT_SSL = loDto.LSUPPORT_SSL}).ToList()
    End Function

    ''' <summary>
    ''' True when a company or an SMTP type still uses the setting, so it may not be deleted.
    ''' </summary>
    Public Function CheckDelete(poParam As GSM00100DTO) As Boolean
        ' UNION merges the matches of both tables and drops duplicates. A setting used by two
        ' companies and no SMTP type yields one row and True; only a count of zero gives False.
        Return _Query("SELECT CSMTP_ID FROM SAM_COMPANIES (NOLOCK) WHERE CSMTP_ID = @CSMTP_ID UNION SELECT CSMTP_ID FROM SAM_SMTP_TYPE (NOLOCK) WHERE CSMTP_ID = @CSMTP_ID",
                      "@CSMTP_ID", poParam.CSMTP_ID).Rows.Count > 0
    End Function

    ''' <summary>
    ''' Sends the message at once through the server, port, credentials and SSL flag of the setting.
    ''' </summary>
    Public Sub TestSendEmail(poParam As EmailDTO)
        ' Reuses R_Display, so the setting is read by the same query and conversion as the detail.
        Dim loSmtp As GSM00100DTO = R_Display(New GSM00100DTO With {.CSMTP_ID = poParam.CSMTP_ID})
        If loSmtp Is Nothing Then Throw New Exception("SMTP ID " & poParam.CSMTP_ID & " not found")

        ' CInt parses the text port that _ToDTO made from ISMTP_PORT, so "587" gives 587. Using
        ' disposes the client once the send returns or throws.
        Using loClient As New SmtpClient(loSmtp.CSMTP_SERVER, CInt(loSmtp.CSMTP_PORT))
            loClient.EnableSsl = loSmtp.LSUPPORT_SSL
            ' Credentials are set only when a user name is present; otherwise none are assigned to
            ' the client.
            If Not String.IsNullOrEmpty(loSmtp.CSMTP_CREDENTIAL_USER) Then
                loClient.Credentials = New Net.NetworkCredential(loSmtp.CSMTP_CREDENTIAL_USER, loSmtp.CSMTP_CREDENTIAL_PASSWORD)
            End If
            ' Only a Nothing CEMAIL_FROM falls back to the general address; an empty string is
            ' passed as given. Send blocks until it returns or throws.
            loClient.Send(If(poParam.CEMAIL_FROM, loSmtp.CGENERAL_EMAIL_ADDRESS), poParam.CEMAIL_TO, poParam.CEMAIL_SUBJECT, poParam.CEMAIL_BODY)
        End Using
    End Sub

    Protected Overrides Function R_Display(poEntity As GSM00100DTO) As GSM00100DTO
        ' Looks up the key CSMTP_ID. With no row, FirstOrDefault gives Nothing, and TestSendEmail
        ' tests for that.
        Return (From loRow As DataRow In _Query(C_SELECT & "WHERE CSMTP_ID = @CSMTP_ID", "@CSMTP_ID", poEntity.CSMTP_ID).Rows Select _ToDTO(loRow)).FirstOrDefault()
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As GSM00100DTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' CInt turns the screen's port text into the column's number: "587" becomes 587,
            ' "25.6" rounds to 26, Nothing becomes 0, and non-numeric text throws
            ' InvalidCastException before anything is written. LSUPPORT_SSL is a Boolean, never
            ' Nothing, so it never goes in as NULL.
            Dim loPar() As Object = {"@CSMTP_ID", .CSMTP_ID, "@CSMTP_SERVER", .CSMTP_SERVER, "@ISMTP_PORT", CInt(.CSMTP_PORT), "@CGENERAL_EMAIL_ADDRESS", .CGENERAL_EMAIL_ADDRESS,
                                     "@CSMTP_CREDENTIAL_USER", .CSMTP_CREDENTIAL_USER, "@CSMTP_CREDENTIAL_PASSWORD", .CSMTP_CREDENTIAL_PASSWORD,
                                     "@LSUPPORT_SSL", .LSUPPORT_SSL, "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.CDATENOW)}
            ' Only add and edit write; other modes do nothing.
            If poCRUDMode = eCRUDMode.AddMode Then
                ' A new setting gets the same user and time in both its create and update stamps.
                _Execute("INSERT INTO GSM_SMTP_CONFIG (CSMTP_ID, CSMTP_SERVER, ISMTP_PORT, CGENERAL_EMAIL_ADDRESS, CSMTP_CREDENTIAL_USER, CSMTP_CREDENTIAL_PASSWORD, LSUPPORT_SSL, " &
                         "CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES (@CSMTP_ID, @CSMTP_SERVER, @ISMTP_PORT, @CGENERAL_EMAIL_ADDRESS, @CSMTP_CREDENTIAL_USER, " &
                         "@CSMTP_CREDENTIAL_PASSWORD, @LSUPPORT_SSL, @CUSER_ID, @DDATE, @CUSER_ID, @DDATE)", loPar)
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                ' Every field but the key is overwritten, the password included, so an edit that
                ' sends a Nothing password stores NULL.
                _Execute("UPDATE GSM_SMTP_CONFIG SET CSMTP_SERVER = @CSMTP_SERVER, ISMTP_PORT = @ISMTP_PORT, CGENERAL_EMAIL_ADDRESS = @CGENERAL_EMAIL_ADDRESS, " &
                         "CSMTP_CREDENTIAL_USER = @CSMTP_CREDENTIAL_USER, CSMTP_CREDENTIAL_PASSWORD = @CSMTP_CREDENTIAL_PASSWORD, LSUPPORT_SSL = @LSUPPORT_SSL, " &
                         "CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = @DDATE WHERE CSMTP_ID = @CSMTP_ID", loPar)
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GSM00100DTO)
        ' The delete does not call CheckDelete itself; it removes the row matching CSMTP_ID.
        _Execute("DELETE FROM GSM_SMTP_CONFIG WHERE CSMTP_ID = @CSMTP_ID", "@CSMTP_ID", poEntity.CSMTP_ID)
    End Sub

    ''' <summary>
    ''' The table keeps the port as a number (ISMTP_PORT); the screen edits it as text.
    ''' </summary>
    Private Shared Function _ToDTO(poRow As DataRow) As GSM00100DTO
        ' The numeric port becomes text, so 587 gives "587". A NULL SSL flag reads as False, and
        ' NULL dates become Nothing in the nullable Date fields.
        Return New GSM00100DTO With {.CSMTP_ID = CStr(poRow("CSMTP_ID")), .CSMTP_SERVER = _Str(poRow("CSMTP_SERVER")), .CSMTP_PORT = _Str(poRow("ISMTP_PORT")),
            .CGENERAL_EMAIL_ADDRESS = _Str(poRow("CGENERAL_EMAIL_ADDRESS")), .CSMTP_CREDENTIAL_USER = _Str(poRow("CSMTP_CREDENTIAL_USER")),
            .CSMTP_CREDENTIAL_PASSWORD = _Str(poRow("CSMTP_CREDENTIAL_PASSWORD")), .LSUPPORT_SSL = Not IsDBNull(poRow("LSUPPORT_SSL")) AndAlso CBool(poRow("LSUPPORT_SSL")),
            .CCREATE_BY = _Str(poRow("CCREATE_BY")), .DCREATE_DATE = If(IsDBNull(poRow("DCREATE_DATE")), Nothing, CType(poRow("DCREATE_DATE"), Date?)),
            .CUPDATE_BY = _Str(poRow("CUPDATE_BY")), .DUPDATE_DATE = If(IsDBNull(poRow("DUPDATE_DATE")), Nothing, CType(poRow("DUPDATE_DATE"), Date?))}
    End Function

    Private Shared Function _Str(poValue As Object) As String
        ' DBNull becomes Nothing rather than "", so an empty column reaches the DTO as Nothing;
        ' any other value goes through CStr.
        Return If(IsDBNull(poValue), Nothing, CStr(poValue))
    End Function

    ''' <summary>
    ''' The client sends the save time as yyyy-MM-dd HH:mm:ss; an empty one is the server's now.
    ''' </summary>
    Private Shared Function _Date(pcDate As String) As Date
        ' Blank input, whitespace included, yields the server's local time.
        If String.IsNullOrWhiteSpace(pcDate) Then Return Date.Now
        ' Hours are 24-hour (HH) and every part has a fixed width, so anything else, such as a
        ' one-digit day, throws FormatException. InvariantCulture keeps parsing independent of the
        ' server's culture.
        Return Date.ParseExact(pcDate, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        ' Creates a new R_Db and connection per call; nothing persists across calls.
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Private Shared Sub _Execute(pcQuery As String, ParamArray poPar() As Object)
        Dim loDb As New R_Db()
        ' Same as _Query, but runs the statement through SqlExecNonQuery.
        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Sub

    ''' <summary>
    ''' poPar holds name, value pairs; Nothing goes in as NULL.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        ' For the 18 elements of R_Saving's array, i runs 0, 2, …, 16 and adds nine parameters; an
        ' empty array adds none.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            ' Only Nothing becomes DBNull; False, 0 and "" keep their values.
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
