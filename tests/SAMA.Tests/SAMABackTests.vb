Imports System.Net
Imports System.Net.Sockets
Imports R_BackEnd

''' <summary>
''' Tests of the SAM-A screens through their back classes on the loaded database (db/load.sh: company RCD, user
''' admin, SMTP01 used by RCD), each with a mistake the code refuses. Test rows use IDs starting with Z
''' and the company ZTS, removed before and after.
''' </summary>
Public Class SAMABackTests
    Implements IDisposable

    ''' <summary>
    ''' A fixed timestamp string passed as CDATENOW, so every run writes the same value.
    ''' </summary>
    Private Const C_DATE As String = "2024-03-01 10:00:00"

    ''' <summary>
    ''' xUnit creates a new instance of this class for each test and disposes it afterwards. The
    ''' cleanup therefore runs both before and after every test.
    ''' </summary>
    Public Sub New()
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    ''' <summary>
    ''' Deletes only test rows: company ZTS, IDs starting with Z, or user ztest, so the loaded data
    ''' stays. A table with no matching rows is simply left alone, so the method can run when
    ''' nothing was left behind.
    ''' </summary>
    Private Shared Sub Cleanup()
        For Each lcQuery In {"DELETE FROM SAM_SMTP_TYPE WHERE CCOMPANY_ID = 'ZTS'",
                             "DELETE FROM GSM_SMTP_CONFIG WHERE CSMTP_ID LIKE 'Z%'", "DELETE FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'ZTS'",
                             "DELETE FROM GSM_EMAIL_TEMPLATE WHERE CCOMPANY_ID = 'ZTS'", "DELETE FROM GSM_EMAIL_EMBEDDED_TEMPLATE WHERE CCOMPANY_ID = 'ZTS'",
                             "DELETE FROM GST_SPLIT_UPLOAD WHERE CUSER_ID = 'ztest'", "DELETE FROM SAM_REPORT WHERE CCOMPANY_ID = 'ZTS'"}
            ' A statement in VB cannot begin with New, hence Call; a fresh R_Db is made for each
            ' statement.
            Call New R_Db().SqlExecNonQuery(lcQuery)
        Next
    End Sub

    ''' <summary>
    ''' Runs an action that must fail and returns the exception's message so the caller can check
    ''' its wording. ThrowsAny accepts derived exception types, and the test fails if nothing is
    ''' thrown.
    ''' </summary>
    Private Shared Function Refused(poAction As Action) As String
        Return Assert.ThrowsAny(Of Exception)(poAction).Message
    End Function

    <Fact>
    Public Sub SmtpType_AddEditListDelete_ChecksSmtpId()
        Dim loCls As New SAM02400Back.SAM02400Cls()
        Dim loRow As New SAM02400Back.SAM02400DTO With {.CCOMPANY_ID = "ZTS", .CSMTP_TYPE_ID = "ZT1", .CSMTP_ID = "SMTP01", .CSMTP_TYPE_DESCRIPTION = "Test", .CUSER_ID = "ztest", .CDATENOW = C_DATE}

        ' A known setting's ID comes back as found; an unknown one must not.
        Assert.Equal("SMTP01", loCls.CheckSMTPId("SMTP01"))
        Assert.Equal("", loCls.CheckSMTPId("ZNONE"))
        loCls.R_Save(loRow, eCRUDMode.AddMode)
        loRow.CSMTP_ID = "SMTP02"
        loCls.R_Save(loRow, eCRUDMode.EditMode)
        Assert.Equal("SMTP02", loCls.R_GetRecord(loRow).CSMTP_ID)
        Assert.Equal("Test", loCls.GetTypeList("ZTS").Single().CSMTP_TYPE_DESCRIPTION)
        ' An unknown company gives an empty list, not an error.
        Assert.Empty(loCls.GetTypeList("ZXX"))
        loCls.R_Delete(loRow)
        Assert.Empty(loCls.GetTypeList("ZTS"))
    End Sub

    ''' <summary>
    ''' A one-connection SMTP sink on a free local port: answers the client's commands and keeps the
    ''' message it receives.
    ''' </summary>
    Friend Shared Function SmtpSink(ByRef piPort As Integer) As Threading.Tasks.Task(Of String)
        ' Port 0 lets the system pick a free port, and the actual port is read only after Start.
        Dim loListener As New TcpListener(IPAddress.Loopback, 0)
        loListener.Start()
        ' The port goes out through the ByRef parameter because the return value is the task.
        piPort = CType(loListener.LocalEndpoint, IPEndPoint).Port
        ' The accept and the dialog run on a pool thread, so the caller can go on and have its
        ' SMTP client connect. Result blocks until the client quits or closes.
        Return Threading.Tasks.Task.Run(Function()
                                            Using loClient = loListener.AcceptTcpClient(), loStream = loClient.GetStream(),
                                                  loReader As New IO.StreamReader(loStream), loWriter As New IO.StreamWriter(loStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                Dim loData As New Text.StringBuilder
                                                Dim llData As Boolean = False
                                                ' The 220 greeting is what an SMTP client waits for
                                                ' before sending its first command.
                                                loWriter.WriteLine("220 sink")
                                                Do
                                                    Dim lcLine = loReader.ReadLine()
                                                    ' Nothing from ReadLine means the client closed the
                                                    ' connection.
                                                    If lcLine Is Nothing Then Exit Do
                                                    If llData Then
                                                        ' In data mode every line is message text until a
                                                        ' lone "." ends the message, which is then
                                                        ' acknowledged with 250.
                                                        If lcLine = "." Then llData = False : loWriter.WriteLine("250 ok") Else loData.AppendLine(lcLine)
                                                    ElseIf lcLine.StartsWith("DATA") Then
                                                        llData = True : loWriter.WriteLine("354 go")
                                                    ElseIf lcLine.StartsWith("QUIT") Then
                                                        loWriter.WriteLine("221 bye") : Exit Do
                                                    Else
                                                        ' Any other command, such as EHLO, MAIL FROM or RCPT
                                                        ' TO, is accepted with 250.
                                                        loWriter.WriteLine("250 ok")
                                                    End If
                                                Loop
                                                ' Only one connection is served, so the listener
                                                ' stops once the dialog ends.
                                                loListener.Stop()
                                                ' The collected text includes the headers, so
                                                ' callers can search it for "Subject: ...".
                                                Return loData.ToString()
                                            End Using
                                        End Function)
    End Function

    <Fact>
    Public Sub SmtpSetting_AddEditListSendDelete_FlagsSettingsInUse()
        Dim loCls As New GSM00100Back.GSM00100Cls()
        Dim liPort As Integer
        Dim loSink = SmtpSink(liPort)
        ' The port starts out at "1" and the edit replaces it with the sink's port, so the send
        ' below also proves the edited value is used.
        Dim loRow As New GSM00100Back.GSM00100DTO With {.CSMTP_ID = "ZS1", .CSMTP_SERVER = "127.0.0.1", .CSMTP_PORT = "1", .CGENERAL_EMAIL_ADDRESS = "zs1@localhost",
                                                        .CUSER_ID = "ztest", .CDATENOW = C_DATE}

        loCls.R_Save(loRow, eCRUDMode.AddMode)
        loRow.CSMTP_PORT = liPort.ToString()
        loCls.R_Save(loRow, eCRUDMode.EditMode)
        Assert.Equal(liPort.ToString(), loCls.R_GetRecord(loRow).CSMTP_PORT)
        Assert.Equal("zs1@localhost", loCls.getSMTPList().Single(Function(x) x.CSMTP_ID = "ZS1").CGENERAL_EMAIL_ADDRESS)
        loCls.TestSendEmail(New GSM00100Back.EmailDTO With {.CSMTP_ID = "ZS1", .CEMAIL_TO = "to@localhost", .CEMAIL_SUBJECT = "Test mail", .CEMAIL_BODY = "Hello"})
        ' Result waits for the sink to finish its dialog.
        Assert.Contains("Subject: Test mail", loSink.Result)
        Assert.Contains("not found", Refused(Sub() loCls.TestSendEmail(New GSM00100Back.EmailDTO With {.CSMTP_ID = "ZNONE", .CEMAIL_TO = "to@localhost"})))
        ' True marks a setting still in use: the loaded SMTP01 is, while the new ZS1 is not.
        Assert.True(loCls.CheckDelete(New GSM00100Back.GSM00100DTO With {.CSMTP_ID = "SMTP01"}))
        Assert.False(loCls.CheckDelete(loRow))
        loCls.R_Delete(loRow)
        ' After the delete, R_GetRecord gives Nothing rather than throwing.
        Assert.Null(loCls.R_GetRecord(loRow))
    End Sub

    <Fact>
    Public Sub Outbox_ListGetReprocessDelete()
        Dim loCls As New SAM02500Back.SAM02500Cls()
        For Each lcId In {"Z1", "Z2"}
            ' Two outbox rows for ZTS are written directly, both flagged as errors.
            Call New R_Db().SqlExecNonQuery("INSERT INTO GST_EMAIL_OUTBOX (CEMAIL_ID, CEMAIL_TO, CEMAIL_SUBJECT, CEMAIL_BODY, CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, LFLAG_PRIORITY, LFLAG_HTML, LFLAG_ACTIVE, LFLAG_ERROR, CERROR_MESSAGE, CPROCESS_DATE) " &
                                            "VALUES ('" & lcId & "', 'a@localhost', 'Subject " & lcId & "', '<p>body</p>', 'ZTS', 'admin', 'SAM02500', 0, 1, 1, 1, 'refused', '20240301')")
        Next

        ' Sorted before comparing because the order of the list is not asserted.
        Assert.Equal({"Z1", "Z2"}, loCls.GetOutboxList("ZTS").Select(Function(x) x.CEMAIL_ID).OrderBy(Function(x) x).ToArray())
        Dim loRow = loCls.R_GetRecord(New SAM02500Back.SAM02500DTO With {.CCOMPANY_ID = "ZTS", .CEMAIL_ID = "Z1"})
        ' R_GetRecord fills CUSER_NAME from the row's user ID.
        Assert.Equal("Administrator", loRow.CUSER_NAME)
        Assert.Equal("<p>body</p>", loRow.CEMAIL_BODY)
        ' Z1 has its error flag cleared through an edit and Z2 is reprocessed; the test expects
        ' the ZTS list to be empty once both are handled.
        loRow.LFLAG_ERROR = False
        loCls.R_Save(loRow, eCRUDMode.EditMode)
        loCls.Reprocess("ZTS", "Z2")
        Assert.Empty(loCls.GetOutboxList("ZTS"))
        loCls.R_Delete(loRow)
        Assert.Null(loCls.R_GetRecord(loRow))
    End Sub

    <Fact>
    Public Sub Template_SaveAddEditWithEmbeddedFileAndView_RefusesDuplicateAdd()
        Dim loCls As New SAM02100Back.SAM02100Cls()
        ' Company, user and KEY_GUID match the GST_SPLIT_UPLOAD row inserted below, which is how
        ' the embedded file finds its uploaded data.
        Dim loKey As New R_EmailEngineKey With {.COMPANY_ID = "ZTS", .USER_ID = "ztest", .KEY_GUID = "ZG1"}
        Dim loPar As New R_EmailEngineCommandPar With {.Message = New R_EmailEngineMessage With {.EMAIL_BODY = "<p>One</p>"}}
        ' CFLAGSAVE "ADD" inserts the template; a second ADD with the same ID is refused with
        ' "Already Exist".
        Dim loParam As New SAM02100Back.SAM02100DTO With {.CCOMPANY_ID = "ZTS", .CTEMPLATE_ID = "ZT1", .CTEMPLATE_DESC = "Test", .CFLAGSAVE = "ADD"}

        loCls.saveData(loPar, loParam)
        Assert.Contains("Already Exist", Refused(Sub() loCls.saveData(loPar, loParam)))
        Assert.False(loCls.getTemplateList("ZTS").Single().LHAVE_EMBEDDED)
        Assert.Equal("<p>One</p>", loCls.getViewTemplate("ZTS", "ZT1").Single().CTEMPLATE_BODY)

        ' An uploaded part is put in place under loKey; its ODATA must come back as the bytes
        ' "PNG1".
        Call New R_Db().SqlExecNonQuery("INSERT INTO GST_SPLIT_UPLOAD (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISEQ_NO, ODATA) VALUES ('ZTS', 'ztest', 'ZG1', 1, 'PNG1')")
        loPar.Message.EMAIL_BODY = "<p>Two <img src=""logo.png""></p>"
        ' The embedded file's FileId is the name the body's img tag refers to.
        loPar.Embeddeds = New List(Of R_EmailEngineBackFile) From {New R_EmailEngineBackFile With {.FileId = "logo.png", .FileExtension = "png", .Key = loKey}}
        loParam.CFLAGSAVE = "EDIT"
        loCls.saveData(loPar, loParam)

        Dim loView = loCls.getViewTemplate("ZTS", "ZT1").Single()
        Assert.Equal("logo.png", loView.CFILE_ID)
        Assert.Equal("PNG1", Text.Encoding.ASCII.GetString(loView.OFILE))
        Assert.Contains("Two", loView.CTEMPLATE_BODY)
        Assert.True(loCls.getTemplateList("ZTS").Single().LHAVE_EMBEDDED)
        ' The used upload rows must be gone once the template has taken their data.
        Assert.Equal(0L, CLng(New R_Db().SqlExecQuery("SELECT COUNT(*) FROM GST_SPLIT_UPLOAD WHERE CUSER_ID = 'ztest'").Rows(0)(0)))
        loCls.R_Delete(loParam)
        Assert.Empty(loCls.getViewTemplate("ZTS", "ZT1"))
    End Sub

    <Fact>
    Public Sub Reports_ListFileDelete_OnlyTheUsersOwn()
        Dim loCls As New SAM02300Back.SAM02300Cls()
        ' ZR1 belongs to ztest and has a process date and a file; ZR2 belongs to zother and has
        ' neither.
        Call New R_Db().SqlExecNonQuery("INSERT INTO SAM_REPORT (CREPORT_GUID, CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CREPORT_NAME, CREPORT_EXTENSION, IREPORT_STATUS, DREPORT_PROCESS_DATE, OREPORT_FILE) VALUES " &
                                        "('ZR1', 'ZTS', 'ztest', 'SAM02500', 'Mine', 'pdf', 2, '2024-03-05 10:00:00', '%PDF'), ('ZR2', 'ZTS', 'zother', 'SAM02500', 'Other', 'pdf', 2, NULL, NULL)")

        Dim loRow = loCls.GetReportList("ztest").Single()
        ' One tuple compares three fields at once. The process date comes back as digits only, and
        ' the program ID is resolved to its name.
        Assert.Equal(("ZR1", "20240305", "E-mail Outbox"), (loRow.CREPORT_GUID, loRow.CREPORT_PROCESS_DATE, loRow.CPROGRAM_NAME))
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(loCls.GetByteFile("ZR1", "ztest").Single().OREPORT_FILE))
        ' Another user's report yields no file for ztest.
        Assert.Empty(loCls.GetByteFile("ZR2", "ztest"))
        ' A report with no process date is still listed, with the date given as empty text rather
        ' than null.
        Assert.Equal("", loCls.GetReportList("zother").Single().CREPORT_PROCESS_DATE)
        ' Deleting ZR2 as ztest must leave it in place, since a delete reaches only the user's own
        ' reports.
        loCls.R_Delete(New SAM02300Back.SAM02300DTO With {.CREPORT_GUID = "ZR2", .CUSER_ID = "ztest"})
        Assert.Single(loCls.GetReportList("zother"))
        loCls.R_Delete(New SAM02300Back.SAM02300DTO With {.CREPORT_GUID = "ZR1", .CUSER_ID = "ztest"})
        Assert.Empty(loCls.GetReportList("ztest"))
    End Sub

End Class
