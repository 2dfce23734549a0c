Imports System.Diagnostics
Imports System.IO

' Beside the back tests in parallel, a screen's logon waited on its web request for good (xunit's own context on a pool thread).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("SAMC")>
Public Class SAMCCollection
    Implements ICollectionFixture(Of SAMCFixture)
End Class

''' <summary>
''' Starts bin/ServiceHost.exe on its own port with the rows of the screen tests: the company SCT
''' with its own licence row, admin in it with the SAM-C programs on the menu.
''' </summary>
Public Class SAMCFixture
    Implements IDisposable

    Public Const COMPANY As String = "SCT"
    Private Const BASE_ADDRESS As String = "127.0.0.1:8177/"
    Public Shared ReadOnly Bin As String = Path.GetDirectoryName(GetType(SAMCFixture).Assembly.Location)
    Private ReadOnly _Process As Process

    Public Sub New()
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        Cleanup()
        For Each lcQuery In {"INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('SCT', 'SAM-C screens', 'SMTP01')",
                             "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('SCT', 'admin', 'ADMIN')",
                             "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('SCT', 'ADMIN', 'SAM01400', 'A,U,D')",
                             "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('SCT', 'CONCURRENT USER', 5, 30)"}
            Execute(lcQuery)
        Next
        _Process = StartHost(Bin, "SAMCTestHost", BASE_ADDRESS)
    End Sub

    Public Shared Sub Cleanup()
        For Each lcQuery In {"DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'SCT'", "DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'SCT'",
                             "DELETE FROM SAM_MENU_PROGRAM WHERE CCOMPANY_ID = 'SCT'", "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'SCT'",
                             "DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'SCT'", "DELETE FROM GSM_ACTIVITY_APPROVAL WHERE CCOMPANY_ID = 'SCT'", "DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'SCT'",
                             "DELETE FROM SAM_USER_LOCKING WHERE CCOMPANY_ID = 'SCT'",
                             "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'"}
            Execute(lcQuery)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    Public Shared Function Scalar(pcQuery As String) As Object
        Dim loTable = New R_BackEnd.R_Db().SqlExecQuery(pcQuery)
        Return If(loTable.Rows.Count = 0, Nothing, loTable.Rows(0)(0))
    End Function

    Public Shared Sub Execute(pcQuery As String)
        Call New R_BackEnd.R_Db().SqlExecNonQuery(pcQuery)
    End Sub
End Class
