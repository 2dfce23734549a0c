Imports System.Diagnostics
Imports System.IO
Imports System.ServiceModel
Imports System.Xml.Linq
Imports MySqlConnector
Imports R_Common

''' <summary>
''' Starts bin/ServiceHost.exe on the loaded database (db/load.sh) and adds the rows of the tests:
''' the company TST with a licence row, the user tstlock. The seeded company RCD has no licence.
''' </summary>
Public Class HostFixture
    Implements IDisposable

    ''' <summary>
    ''' TST gets a GST_LICENSE row from the constructor and RCD gets none from this fixture, so
    ''' tests can run the same call against a licensed and an unlicensed company.
    ''' </summary>
    Public Const LICENSED As String = "TST"
    Public Const UNLICENSED As String = "RCD"
    ''' <summary>
    ''' Folder of the test assembly; the host executable, its config and the bin subfolder for the
    ''' batch plug-in are all resolved against it.
    ''' </summary>
    Private Shared ReadOnly _Bin As String = Path.GetDirectoryName(GetType(HostFixture).Assembly.Location)
    ''' <summary>
    ''' Set last in the constructor; Dispose kills it if it is still running.
    ''' </summary>
    Private ReadOnly _Process As Process
    ''' <summary>
    ''' Read from the host's own config, so clients reach the same address the host opens; Client
    ''' resolves each relative service name against it.
    ''' </summary>
    Public ReadOnly BaseAddress As Uri

    Public Sub New()
        ' Runs first so the inserts below start without any of the rows this fixture owns, even if
        ' an earlier run ended without Dispose.
        Cleanup()
        ' One multi-statement command whose two parameters are bound by name in Command: tstlock's
        ' password hashed with its user id, and a three-byte template blob. The closing UPDATE
        ' clears admin's failed-login and lockout columns, so a lockout left in the database does
        ' not make Login fail.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('TST', 'Test', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('TST', 'admin', 'ADMIN'), ('TST', 'tstlock', 'ADMIN');" &
                "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('TST', 'ADMIN', 'SAM01400', 'A,U');" &
                "INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CPWD) VALUES ('tstlock', 'Lockout test', @CPWD);" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('TST', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO SAM_MAIL_MERGE_TEMPLATE (CCOMPANY_ID, CPROGRAM_ID, CTEMPLATE_ID, CTEMPLATE_NAME, OTEMPLATE_DATA) VALUES ('TST', 'SAM01400', 'LETTER', 'Letter', @DATA);" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'",
                "@CPWD", R_Utility.HashPassword("secret1", "tstlock"), "@DATA", New Byte() {1, 2, 3})

        ' The upload test's batch class is loaded by the host as <first segment of its name>.dll.
        Directory.CreateDirectory(Path.Combine(_Bin, "bin"))
        ' The overwrite flag replaces a copy left by an earlier run instead of throwing.
        File.Copy(GetType(UploadBatch).Assembly.Location, Path.Combine(_Bin, "bin", "Framework.dll"), True)

        ' Takes the first add element whose key matches; elements without a key attribute give
        ' Nothing through CStr and are passed over, and First throws when no element matches, so
        ' the fixture fails before any host is started.
        BaseAddress = New Uri(XDocument.Load(Path.Combine(_Bin, "ServiceHost.exe.config")).Descendants("add").
                              First(Function(x) CStr(x.Attribute("key")) = "R_ServiceHostBaseAddress").Attribute("value").Value)
        ' Started only after the rows and the plug-in copy are in place; with no base address it
        ' runs ServiceHost.exe itself on the configured address and returns once the host prints
        ' its services line.
        _Process = StartHost(_Bin)
    End Sub

    ''' <summary>
    ''' Covers every row the fixture or the tests add, keyed by TST, tstlock or TEST_TABLE.
    ''' Attachments are deleted before the outbox because their subquery selects email ids from the
    ''' outbox rows; reversed, it would find none and leave the attachments.
    ''' </summary>
    Private Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'TST'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'TST';" &
                "DELETE FROM SAM_MENU_PROGRAM WHERE CCOMPANY_ID = 'TST'; DELETE FROM SAM_USER WHERE CUSER_ID = 'tstlock';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'TST'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'TST';" &
                "DELETE FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'TST'; DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'TEST_TABLE';" &
                "DELETE FROM GST_EMAIL_ATTACHMENT WHERE CEMAIL_ID IN (SELECT CEMAIL_ID FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'TST');" &
                "DELETE FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'TST'; DELETE FROM GST_UPLOAD_PROCESS_STATUS WHERE CCOMPANY_ID = 'TST';" &
                "DELETE FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE WHERE CCOMPANY_ID = 'TST'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The HasExited check keeps Kill from being called on a host that has already stopped.
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Each call opens its own connection, with the password taken from DB_PASSWORD when set. The
    ''' command is returned open, and the caller disposes both it and its connection.
    ''' </summary>
    Private Shared Function Command(pcQuery As String, poPar() As Object) As MySqlCommand
        Dim loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                          If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
        Dim loCmd As New MySqlCommand(pcQuery, loConn)
        ' poPar is a flat list of name, value pairs: {"@CPWD", hash, "@DATA", bytes} gives i = 0
        ' and 2, so two parameters. A trailing name without a value is dropped because the loop
        ' stops at Length - 2.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loCmd.Parameters.AddWithValue(CStr(poPar(i)), poPar(i + 1))
        Next
        loConn.Open()
        Return loCmd
    End Function

    Public Shared Sub Execute(pcQuery As String, ParamArray poPar() As Object)
        Using loCmd As MySqlCommand = Command(pcQuery, poPar)
            loCmd.ExecuteNonQuery()
            ' Using disposes only the command, so the connection Command opened is disposed here.
            loCmd.Connection.Dispose()
        End Using
    End Sub

    Public Shared Function Scalar(pcQuery As String, ParamArray poPar() As Object) As Object
        Using loCmd As MySqlCommand = Command(pcQuery, poPar)
            ' ExecuteScalar gives the first column of the first row, Nothing when there is no row.
            Scalar = loCmd.ExecuteScalar()
            loCmd.Connection.Dispose()
        End Using
    End Function

    ''' <summary>
    ''' A channel to a service of the host, with the client behaviour of R_Common that sends the
    ''' internal context and the access token.
    ''' </summary>
    Public Function Client(Of T)(pcAddress As String, Optional plStreamed As Boolean = False) As T
        ' Streamed transfer is for calls that send large bodies, such as the upload; the message
        ' size and reader quotas are raised so large replies are not cut off.
        Dim loBinding As New BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue,
                                                    .TransferMode = If(plStreamed, TransferMode.Streamed, TransferMode.Buffered)}
        loBinding.ReaderQuotas = Xml.XmlDictionaryReaderQuotas.Max
        ' Uri resolution: with a base ending in "/", "R_SecurityPolicyService.svc" is appended;
        ' without the slash it would replace the base's last segment.
        Dim loFactory As New ChannelFactory(Of T)(loBinding, New EndpointAddress(New Uri(BaseAddress, pcAddress)))
        ' Added before CreateChannel, which opens the factory; after that the endpoint's
        ' behaviours can no longer be changed.
        loFactory.Endpoint.Behaviors.Add(New R_ServiceContextBehavior())
        Return loFactory.CreateChannel()
    End Function

    ''' <summary>
    ''' Writes static context values, so every client created by the fixture sends them until the
    ''' next call; the user is always admin.
    ''' </summary>
    Public Shared Sub SetSession(pcCompanyId As String, pcToken As String)
        R_Context._SetInternalContext("COMPANY_ID", pcCompanyId)
        R_Context._SetInternalContext("USER_ID", "admin")
        R_Context._SetInternalContext("COMPUTER_ID", "TESTPC")
        R_Context._SetInternalContext("APPLICATION_ID", "BS")
        R_Context._AccessToken = pcToken
    End Sub

    ''' <summary>
    ''' Logs admin on to the company; returns the token the server hands back.
    ''' </summary>
    Public Function Login(pcCompanyId As String) As String
        Dim loSvc = Client(Of IR_SecurityPolicyService)("R_SecurityPolicyService.svc")
        ' The empty token makes the logon carry the company but no token from an earlier test.
        SetSession(pcCompanyId, "")
        If Not loSvc.Svc_R_SecurityPolicyLogon(New R_SecurityPolicyDTO With {.cCompanyId = pcCompanyId, .cUserId = "admin"},
                                               R_Utility.HashPassword("admin123", "admin")) Then Throw New InvalidOperationException("login failed")
        ' The logon returns only a success flag; the token is read from the server context once
        ' the reply has been processed.
        Return CStr(R_Context._GetServerContext("ACCESS_TOKEN"))
    End Function
End Class

''' <summary>
''' The batch plug-in of the upload test: it writes the uploaded rows into the process status.
''' </summary>
Public Class UploadBatch
    Implements R_IBatchProcess

    ''' <summary>
    ''' Runs inside the host, which loads this class from the copied Framework.dll. BigObject must
    ''' deserialize to a List(Of String); the rows are joined with "|", so {"a", "b"} is stored as
    ''' "a|b".
    ''' </summary>
    Public Sub R_BatchProcess(poPar As R_BatchProcessPar) Implements R_IBatchProcess.R_BatchProcess
        Dim loDb As New R_BackEnd.R_Db()
        Dim loCmd = loDb.GetCommand()
        ' Builds each parameter through R_Db so it matches the command R_Db created.
        Dim Add = Sub(pcName As String, poValue As Object)
                      Dim loPar = loDb.GetParameter()
                      loPar.ParameterName = pcName
                      loPar.Value = poValue
                      loCmd.Parameters.Add(loPar)
                  End Sub

        loCmd.CommandText = "EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, 1, @CSTATUS, 1"
        Add("@CCOMPANY_ID", poPar.Key.COMPANY_ID)
        Add("@CUSER_ID", poPar.Key.USER_ID)
        Add("@CKEY_GUID", poPar.Key.KEY_GUID)
        Add("@CSTATUS", String.Join("|", CType(R_Utility.Deserialize(poPar.BigObject), List(Of String))))
        loDb.SqlExecNonQuery(loDb.GetConnection(), loCmd, True)
    End Sub
End Class
