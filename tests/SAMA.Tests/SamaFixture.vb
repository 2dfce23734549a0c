Imports System.Diagnostics
Imports System.IO
Imports R_BackEnd

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The SAM-A screens' company SMA (licensed, admin with access to the screens) and a host of its
''' own (SamaTestHost.exe on port 8660), to which the client's service address is pointed; the
''' screen test classes share it.
''' </summary>
<CollectionDefinition("SAMA screens")>
Public Class SamaScreens
    Implements ICollectionFixture(Of SamaFixture)
End Class

''' <summary>
''' The fixture is built once for the "SAMA screens" collection and disposed after the collection's
''' last test.
''' </summary>
Public Class SamaFixture
    Implements IDisposable

    Public Const COMPANY As String = "SMA"
    Private ReadOnly _Process As Process

    Public Sub New()
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' Leftover rows from a run that ended without Dispose are removed first, so the inserts
        ' below do not clash.
        Cleanup()
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('SMA', 'SAM-A test', 'SMTP01')")
        Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('SMA', 'admin', 'ADMIN')")
        Execute("INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('SMA', 'CONCURRENT USER', 5, 30)")
        ' Every screen that is tested is put on admin's ADMIN menu. SAM02400 gets access "U" only,
        ' which its test checks by finding Add and Delete disabled.
        For Each lcProgram In {"SAM02600", "SAM02400", "GSM00100", "SAM02500", "SAM02300", "SAM01700", "SAI00100"}
            Execute("INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('SMA', 'ADMIN', '" & lcProgram & "', '" & If(lcProgram = "SAM02400", "U", "A,U,D") & "')")
        Next
        Dim lcBaseAddress As String = "127.0.0.1:8660/"
        Dim lcBin As String = Path.GetDirectoryName(GetType(SamaFixture).Assembly.Location)
        ' The process is kept so that Dispose can end it.
        _Process = StartHost(lcBin, "SamaTestHost", lcBaseAddress)
    End Sub

    Public Shared Sub Cleanup()
        For Each lcTable In {"SAM_COMPANIES", "SAM_USER_COMPANY", "SAM_MENU_PROGRAM", "GST_LICENSE", "SAT_LOCKING"}
            Execute("DELETE FROM " & lcTable & " WHERE CCOMPANY_ID = 'SMA'")
        Next
        ClearData()
        Execute("DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME IN ('SAB_PLATFORM', 'SAM_SMTP_TYPE', 'GSM_SMTP_CONFIG')")
        ' The admin's failed-logon count and lockout are reset, so that R_Logon is not refused
        ' because of earlier failures.
        Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
    End Sub

    ''' <summary>
    ''' Removes the rows the screen tests add (company SMA, IDs starting with Z).
    ''' </summary>
    Public Shared Sub ClearData()
        For Each lcTable In {"SAM_SMTP_TYPE", "GST_EMAIL_OUTBOX", "SAM_REPORT", "SAM_ACCESS_HISTORY", "GSM_EMAIL_TEMPLATE", "GSM_EMAIL_EMBEDDED_TEMPLATE"}
            Execute("DELETE FROM " & lcTable & " WHERE CCOMPANY_ID = 'SMA'")
        Next
        Execute("DELETE FROM SAB_PLATFORM WHERE CPLATFORM_ID LIKE 'Z%' OR CPLATFORM_ID = ''")
        Execute("DELETE FROM GSM_SMTP_CONFIG WHERE CSMTP_ID LIKE 'Z%' OR CSMTP_ID = ''")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The host is killed only if it is still running. The cleanup runs in either case.
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    Public Shared Sub Execute(pcQuery As String)
        Call New R_Db().SqlExecNonQuery(pcQuery)
    End Sub

    Public Shared Function Scalar(pcQuery As String) As Object
        Dim loTable = New R_Db().SqlExecQuery(pcQuery)
        ' An empty result gives Nothing, which is what the tests' Assert.Null checks rely on. A
        ' NULL column in a returned row gives DBNull.Value instead.
        Return If(loTable.Rows.Count = 0, Nothing, loTable.Rows(0)(0))
    End Function
End Class
