Imports System.Diagnostics
Imports System.IO
Imports MySqlConnector

''' <summary>
''' Starts bin/ServiceHost.exe on the loaded database (db/load.sh) with the rows of the tests: the
''' company CLT with its own licence row, admin in it with SAM02700 and GST01100 on the menu, one
''' platform type; CLN with no licence row and SAM02700 on the menu; CLM with a licence row and RCD's menu.
''' </summary>
Public Class ClientFixture
    Implements IDisposable

    Public Const COMPANY As String = "CLT"
    Private Const BASE_ADDRESS As String = "127.0.0.1:8096/"
    Public Shared ReadOnly Bin As String = Path.GetDirectoryName(GetType(ClientFixture).Assembly.Location)
    Private ReadOnly _Process As Process

    Public Sub New()
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        Cleanup()
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('CLT', 'Client test', 'SMTP01'), ('CLN', 'No licence', 'SMTP01'), ('CLM', 'Seeded menu', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('CLT', 'admin', 'ADMIN'), ('CLN', 'admin', 'ADMIN'), ('CLM', 'admin', 'ADMIN');" &
                "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('CLT', 'ADMIN', 'SAM02700', 'A,U,D'), ('CLT', 'ADMIN', 'GST01100', 'A,U,D'), ('CLN', 'ADMIN', 'SAM02700', 'A,U,D');" &
                "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) SELECT 'CLM', CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS FROM SAM_MENU_PROGRAM WHERE CCOMPANY_ID = 'RCD';" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('CLT', 'CONCURRENT USER', 5, 30), ('CLM', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO SAB_PLATFORM_TYPE VALUES ('CLT1', 'First', 'admin', NOW(), 'admin', NOW())")
        ' The host runs as ClientTestHost.exe on its own port, so that it meets no other test's host;
        ' the client's service address is pointed at it.
        _Process = StartHost(Bin, "ClientTestHost", BASE_ADDRESS)
    End Sub

    Public Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID IN ('CLT', 'CLN', 'CLM'); DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID IN ('CLT', 'CLN', 'CLM');" &
                "DELETE FROM SAM_MENU_PROGRAM WHERE CCOMPANY_ID IN ('CLT', 'CLN', 'CLM'); DELETE FROM GST_LICENSE WHERE CCOMPANY_ID IN ('CLT', 'CLM');" &
                "DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID IN ('CLT', 'CLN', 'CLM'); DELETE FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE LIKE 'CLT%';" &
                "DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAB_PLATFORM_TYPE';" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    Public Shared Function Scalar(pcQuery As String) As Object
        Using loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                           If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
            loConn.Open()
            Return New MySqlCommand(pcQuery, loConn).ExecuteScalar()
        End Using
    End Function

    Public Shared Sub Execute(pcQuery As String)
        Scalar(pcQuery)
    End Sub
End Class
