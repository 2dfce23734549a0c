' Stages file chunks and turns a queued email request into outbox rows. Svc_R_EmailEngineLoadData
' is called once per chunk and stores the binary piece in GST_SPLIT_UPLOAD under a company, user
' and key GUID triple. Svc_R_EmailEngineProcessData is then called once per email: it resolves an
' SMTP ID, writes the outbox row and one attachment or embedded row per file (the database builds
' each file's content from the chunks staged under that file's key), and then deletes those
' chunks. Each method collects failures into an R_Exception, logs them and raises them only after
' cleanup, and caller-supplied text placed inside SQL literals goes through _SqlText.
Imports R_BackEnd.EmailEngine
Imports R_Common

Namespace EmailEngine
Public Class R_EmailEngineBack
    Implements IR_EmailEngineService

    Public Sub Svc_R_EmailEngineLoadData(poData As R_Common.R_EmailEngineDataPar) Implements IR_EmailEngineService.Svc_R_EmailEngineLoadData

        Dim loException As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loCmd As Common.DbCommand
        Dim lcQuery As String
        Dim loPar As Common.DbParameter

        Try
            R_EmailEngineLogger.Log.Info("Start Sub R_EmailEngineLoadData")

            R_EmailEngineLogger.Log.Debug("Prepare Command for insert split table")
            loCmd = loDb.GetCommand()
            ' The key parts and sequence number are formatted into the statement, while the chunk
            ' bytes go through the @Data parameter, so binary content never has to be rendered as
            ' text; SEQ_NO is written unquoted as a number.
            lcQuery = "insert into GST_SPLIT_UPLOAD(CCOMPANY_ID,CUSER_ID,CKEY_GUID,ISEQ_NO,ODATA) " +
                            "VALUES('{0}','{1}','{2}',{3},@Data)"
            lcQuery = String.Format(lcQuery, _SqlText(poData.Key.COMPANY_ID.Trim()), _SqlText(poData.Key.USER_ID.Trim()),
                                    _SqlText(poData.Key.KEY_GUID.Trim()), poData.SEQ_NO.ToString().Trim())
            loCmd.CommandText = lcQuery

            loPar = loDb.GetParameter()
            With loPar
                .ParameterName = "@Data"
                .DbType = DbType.Binary
                ' ADO.NET treats a parameter whose value is Nothing as not supplied, so
                ' DBNull.Value is substituted and a chunk without data is stored as NULL.
                .Value = IIf(poData.DATA Is Nothing, DBNull.Value, poData.DATA)
            End With
            loCmd.Parameters.Add(loPar)

            R_EmailEngineLogger.Log.Debug("Insert Split Table")
            loDb.SqlExecNonQuery(loDb.GetConnection, loCmd, True)

        Catch ex As Exception
            ' Failures are not rethrown here; they are held until the Finally cleanup and the end
            ' log have run, then raised by ThrowExceptionIfErrors.
            loException.Add(ex)
            R_EmailEngineLogger.Log.Error(ex)
        Finally
            If Not loCmd Is Nothing Then
                loCmd.Parameters.Clear()
                loCmd.Connection = Nothing
                loCmd.Dispose()
                loCmd = Nothing
            End If

            If Not loDb Is Nothing Then
                loDb = Nothing
            End If
        End Try

        R_EmailEngineLogger.Log.Info("End Sub R_EmailEngineLoadData")
        loException.ThrowExceptionIfErrors()
    End Sub

    Public Function Svc_R_EmailEngineProcessData(podata As R_Common.R_EmailEngineCommandPar) As String Implements IR_EmailEngineService.Svc_R_EmailEngineProcessData
        Dim loException As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loCmd As Common.DbCommand
        Dim loPar As Common.DbParameter
        Dim lcQuery As String
        Dim lcGuid As String = String.Empty
        Dim loResult As DataTable
        Dim lcSMTPID As String
        Dim loSplitData As R_EmailEngineDataPar
        Dim loTx As Transactions.TransactionScope

        Try

            R_EmailEngineLogger.Log.Info("Start Sub R_EmailEngineProcessData")

            R_EmailEngineLogger.Log.Debug("Get Connection and Command")
            ' The outbox row, its attachment and embedded rows and the deletion of the staged
            ' chunks are kept or rolled back together.
            loTx = New Transactions.TransactionScope(Transactions.TransactionScopeOption.Required)
            loConn = loDb.GetConnection()
            loCmd = loDb.GetCommand()

            Try

                R_EmailEngineLogger.Log.Debug("Get SMTP ID")

                ' A blank or whitespace-only type ID falls back to the company's default SMTP ID
                ' in SAM_COMPANIES. Otherwise the ID is looked up by type through SAM_SMTP_TYPE
                ' inner-joined to GSM_SMTP_CONFIG, which returns only types that have a
                ' configuration row and takes the first match.
                If String.IsNullOrWhiteSpace(podata.CSMTP_TYPE_ID) Then
                    lcQuery = "Select CSMTP_ID From SAM_COMPANIES Where CCOMPANY_ID='{0}'"
                    lcQuery = String.Format(lcQuery, _SqlText(podata.COMPANY_ID.Trim()))
                    loResult = loDb.SqlExecQuery(lcQuery, loConn, False)

                    ' Exit Try leaves only the inner block. No GUID has been made, so the staged
                    ' chunks below are kept, and EBC009 is raised at the end with an empty result.
                    If loResult.Rows.Count <= 0 Then
                        loException.Add("EBC009", R_ExternalException.R_GetMessageError("EBC009"))
                        Exit Try
                    End If

                    lcSMTPID = loResult.Rows(0).Item(0).ToString.Trim

                Else

                    lcQuery = "SELECT A.CSMTP_ID FROM SAM_SMTP_TYPE A (NOLOCK) "
                    lcQuery += "INNER JOIN GSM_SMTP_CONFIG B (NOLOCK) "
                    lcQuery += "ON B.CSMTP_ID = A.CSMTP_ID "
                    lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CSMTP_TYPE_ID = '{1}' "
                    lcQuery = String.Format(lcQuery, _SqlText(podata.COMPANY_ID.Trim()), _SqlText(podata.CSMTP_TYPE_ID))
                    lcSMTPID = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault
                End If


                ' The outbox key is a new GUID in "N" format, 32 hex digits without hyphens (for
                ' example 3f2504e04f8941d39a0c0305e82c3301). It links the outbox, attachment and
                ' embedded rows and is the method's return value, and it is created only once the
                ' SMTP ID is known.
                lcGuid = System.Guid.NewGuid().ToString("N")

                R_EmailEngineLogger.Log.Debug("Prepare Insert email outbox")
                lcQuery = "Insert into GST_EMAIL_OUTBOX(CEMAIL_FROM, CEMAIL_TO, CEMAIL_CC, CEMAIL_BCC, CEMAIL_SUBJECT, CEMAIL_BODY, LFLAG_PRIORITY, CVALID_UNTIL, CSTATUS, LFLAG_HTML, CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CEMAIL_ID, CSMTP_ID, LFLAG_ACTIVE) "
                lcQuery += "values('{0}',@TO,@CC,@BCC,'{1}',@BODY,{2},'{3}','{4}',{5},'{6}','{7}','{8}','{9}','{10}',{11})"
                ' The outbox row gets fixed values: priority 1, an empty valid-until, status 00
                ' and active 1, with the HTML flag written as 1 or 0. Recipients and body are
                ' bound as parameters rather than formatted into the statement.
                lcQuery = String.Format(lcQuery, _SqlText(podata.Message.EMAIL_FROM.Trim()), _SqlText(podata.Message.EMAIL_SUBJECT.Trim()), "1", "", "00",
                                        If(podata.Message.FLAG_HTML, "1", "0"), _SqlText(podata.COMPANY_ID.Trim()), _SqlText(podata.USER_ID.Trim()), _SqlText(podata.PROGRAM_ID.Trim()), lcGuid.Trim(), _SqlText(lcSMTPID.Trim()), "1")
                loCmd.CommandText = lcQuery

                loPar = loDb.GetParameter()
                With loPar
                    .ParameterName = "@TO"
                    .DbType = DbType.String
                    .Value = podata.Message.EMAIL_TO
                End With
                loCmd.Parameters.Add(loPar)

                loPar = loDb.GetParameter()
                With loPar
                    .ParameterName = "@CC"
                    .DbType = DbType.String
                    .Value = podata.Message.EMAIL_CC
                End With
                loCmd.Parameters.Add(loPar)

                loPar = loDb.GetParameter()
                With loPar
                    .ParameterName = "@BCC"
                    .DbType = DbType.String
                    .Value = podata.Message.EMAIL_BCC
                End With
                loCmd.Parameters.Add(loPar)

                loPar = loDb.GetParameter()
                With loPar
                    .ParameterName = "@BODY"
                    .DbType = DbType.String
                    .Value = podata.Message.EMAIL_BODY
                End With
                loCmd.Parameters.Add(loPar)

                R_EmailEngineLogger.Log.Debug("Insert email outbox")
                loDb.SqlExecNonQuery(loConn, loCmd, False)

                If Not podata.Attachments Is Nothing Then
                    For Each loAttach In podata.Attachments
                        R_EmailEngineLogger.Log.Debug("Insert email attachment " & loAttach.FileName.Trim)

                        ' OFILE is computed on the server by dbo.RFN_CombineByte from the same
                        ' company, user and key GUID triple used by Svc_R_EmailEngineLoadData, so
                        ' every chunk of the file must already be staged under that key before
                        ' this call.
                        lcQuery = "insert into GST_EMAIL_ATTACHMENT(CEMAIL_ID,CFILE_EXTENSION, CFILE_ID,CFILE_NAME,OFILE) " _
                                + "values('{0}','{1}','{2}','{3}',dbo.RFN_CombineByte('{4}','{5}','{6}'))"
                        lcQuery = String.Format(lcQuery, lcGuid.Trim(), _SqlText(loAttach.FileExtension.Trim()), _SqlText(loAttach.FileId.Trim()), _SqlText(loAttach.FileName.Trim()),
                                                _SqlText(loAttach.Key.COMPANY_ID.Trim()), _SqlText(loAttach.Key.USER_ID.Trim()), _SqlText(loAttach.Key.KEY_GUID.Trim()))

                        loDb.SqlExecNonQuery(lcQuery, loConn, False)

                    Next
                End If

                If Not podata.Embeddeds Is Nothing Then
                    For Each loAttach In podata.Embeddeds
                        R_EmailEngineLogger.Log.Debug("Insert email Embedded " & loAttach.FileName.Trim)

                        ' Embedded files follow the attachment pattern, but their table has no
                        ' file name column.
                        lcQuery = "insert into GST_EMAIL_EMBEDDED(CEMAIL_ID,CFILE_EXTENSION, CFILE_ID,  OFILE) " _
                           + "values('{0}','{1}','{2}',dbo.RFN_CombineByte('{3}','{4}','{5}'))"
                        lcQuery = String.Format(lcQuery, lcGuid.Trim(), _SqlText(loAttach.FileExtension.Trim()), _SqlText(loAttach.FileId.Trim()),
                                                _SqlText(loAttach.Key.COMPANY_ID.Trim()), _SqlText(loAttach.Key.USER_ID.Trim()), _SqlText(loAttach.Key.KEY_GUID.Trim()))

                        loDb.SqlExecNonQuery(lcQuery, loConn, False)
                    Next
                End If

            Catch ex As Exception
                ' Any insert error goes to the outer Catch, which skips the chunk deletion below;
                ' the rows already inserted are rolled back with the transaction.
                Throw ex
            End Try

            ' This check sends the no-SMTP-row case straight to the Finally with Complete never
            ' called, so the scope is disposed uncompleted.
            If String.IsNullOrEmpty(lcGuid) Then
                Exit Try
            End If

            R_EmailEngineLogger.Log.Debug("Delete Attachment")
            If Not podata.Attachments Is Nothing Then
                ' Each file's key removes every sequence number staged under it; a key shared by
                ' several files finds nothing left to delete after its first pass.
                For Each loAttach In podata.Attachments
                    loSplitData = New R_EmailEngineDataPar
                    loSplitData.Key = loAttach.Key
                    _DeleteData(loConn, loSplitData)
                Next
            End If

            R_EmailEngineLogger.Log.Debug("Delete Embedded")
            If Not podata.Embeddeds Is Nothing Then
                For Each loAttach In podata.Embeddeds
                    loSplitData = New R_EmailEngineDataPar
                    loSplitData.Key = loAttach.Key
                    _DeleteData(loConn, loSplitData)
                Next
            End If

            ' Complete is reached only after every insert and every chunk delete has succeeded;
            ' once it is called, disposing the scope in Finally commits instead of rolling back.
            loTx.Complete()

        Catch ex As Exception
            loException.Add(ex)
            R_EmailEngineLogger.Log.Error(ex)
        Finally
            If Not loTx Is Nothing Then
                loTx.Dispose()
            End If

            If Not loCmd Is Nothing Then
                loCmd.Parameters.Clear()
                loCmd.Connection = Nothing
                loCmd.Dispose()
                loCmd = Nothing
            End If

            If Not loConn Is Nothing Then
                If Not loConn.State = ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If

            If Not loDb Is Nothing Then
                loDb = Nothing
            End If
        End Try

        R_EmailEngineLogger.Log.Info("End Sub R_EmailEngineProcessData")
        ' This throws on any collected error, so a caller that receives a return value got the
        ' GUID of an email whose rows were committed.
        loException.ThrowExceptionIfErrors()

        Return lcGuid


    End Function

    ''' <summary>
    ''' Runs on the caller's connection rather than opening its own, so the delete stays on the
    ''' connection obtained inside ProcessData's transaction scope. Errors are logged and rethrown,
    ''' so the caller's Catch skips Complete.
    ''' </summary>
    Private Sub _DeleteData(poConn As Common.DbConnection, poData As R_EmailEngineDataPar)
        Dim loException As New R_Exception
        Dim loDb As New R_Db()
        Dim lcQuery As String

        Try
            R_EmailEngineLogger.Log.Debug("Start sub _DeleteData")

            R_EmailEngineLogger.Log.Debug("Delete record Split Table")
            ' The delete matches only the key triple, not ISEQ_NO, so all chunks of one file are
            ' removed at once.
            lcQuery = "Delete GST_SPLIT_UPLOAD  where CCOMPANY_ID='" + _SqlText(poData.Key.COMPANY_ID.Trim()) + "' "
            lcQuery += "And CUSER_ID='" + _SqlText(poData.Key.USER_ID.Trim()) + "' "
            lcQuery += "And CKEY_GUID='" + _SqlText(poData.Key.KEY_GUID.Trim()) + "' "
            loDb.SqlExecNonQuery(lcQuery, poConn, False)

        Catch ex As Exception
            loException.Add(ex)
            R_EmailEngineLogger.Log.Error(ex)
        End Try

        R_EmailEngineLogger.Log.Debug("End sub _DeleteData")
        loException.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, for example it's
    ''' becomes it''s; Nothing is returned unchanged, and String.Format renders it as empty text.
    ''' </summary>
    Private Shared Function _SqlText(pcValue As String) As String
        If pcValue Is Nothing Then
            Return pcValue
        End If
        Return pcValue.Replace("'", "''")
    End Function

End Class

End Namespace
