Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports AccessButtonBack
Imports MySqlConnector
Imports R_Client
Imports R_Common
Imports R_FrontEnd

''' <summary>
''' Starts bin/ServiceHost.exe as BPTFrontHost.exe on its own port with the rows of the tests: company
''' BPF with its own licence row, admin on property BPF01 (a copy of the seed's TWR01), one regular goods request.
''' </summary>
Public Class BPTFrontFixture
    Implements IDisposable

    Public Const COMPANY As String = "BPF"
    Private Const BASE_ADDRESS As String = "127.0.0.1:8097/"
    Private ReadOnly _Process As Process
    Private Shared ReadOnly _Tables As String() = {"BPM_PROPERTY", "BPM_PROPERTY_USER", "BPM_TENANT", "BPM_TENANT_PROPERTY", "GSM_TRANSACTION_CODE",
                                                  "GSM_TRANSACTION_NUMBER", "BPM_TERM_CONDITION", "BPT_TRANSACTION_HD", "BPT_TRANSACTION_DT"}

    Public Sub New()
        Dim lcBin As String = Path.GetDirectoryName(GetType(BPTFrontFixture).Assembly.Location)
        ' Mono's web requests resume on the current context: a WinForms one would wait for the blocked form thread.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Cleanup()
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('BPF', 'BPT screens', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('BPF', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('BPF', 'CONCURRENT USER', 5, 30)")
        ' Property BPF01 of company BPF: a copy of the seed's TWR01 rows.
        For Each lcTable As String In _Tables
            Execute("CREATE TEMPORARY TABLE T AS SELECT * FROM " & lcTable & " WHERE CPROPERTY_ID = 'TWR01';" &
                    "UPDATE T SET CPROPERTY_ID = 'BPF01'" & If(lcTable.StartsWith("BPM_PROPERTY"), ", CCOMPANY_ID = 'BPF'", "") & ";" &
                    "INSERT INTO " & lcTable & " SELECT * FROM T; DROP TEMPORARY TABLE T")
        Next
        ' Only the BPT seed's own request; other seeds add more requests to TWR01.
        Execute("DELETE FROM BPT_TRANSACTION_DT WHERE CPROPERTY_ID = 'BPF01' AND CREFERENCE_NO <> 'WP2024010001';" &
                "DELETE FROM BPT_TRANSACTION_HD WHERE CPROPERTY_ID = 'BPF01' AND CREFERENCE_NO <> 'WP2024010001'")
        Execute("INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CPIC_NAME, CPHONE_NO," &
                " CTRANSACTION_STATUS, CWORKING_STATUS, CWORK_SCH_DATE_FROM, CWORK_SCH_DATE_TO, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO, CVENDOR_NAME, CCREATE_BY)" &
                " VALUES ('BPF01', '110030', 'RG-1', '20240201', 'T002', 'OFFICE', 'Budi', '0812', '01', '', '20240203', '20240203', '08:00', '10:00', 'PT Angkut', 'admin')," &
                " ('BPF01', '110040', 'OT-1', '20240205', 'T001', 'KIOSK', 'Cici', '0813', '01', '', '20240206', '20240206', '18:00', '21:00', '', 'admin')," &
                " ('BPF01', '110040', 'OT-2', '20240207', 'T001', 'KIOSK', 'Dedi', '0814', '01', '', '20240208', '20240208', '18:00', '21:00', '', 'admin');" &
                "INSERT INTO BPT_TRANSACTION_DT (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, ISEQ_NO, CREFERENCE_DATE, CWORK_ITEM_LIST, IQTY, CDESCRIPTION, CWORKING_STATUS)" &
                " VALUES ('BPF01', '110030', 'RG-1', 1, '20240201', 'Desk', 3, 'Office desks', '')")
        File.Copy(Path.Combine(lcBin, "ServiceHost.exe"), Path.Combine(lcBin, "BPTFrontHost.exe"), True)
        File.WriteAllText(Path.Combine(lcBin, "BPTFrontHost.exe.config"), File.ReadAllText(Path.Combine(lcBin, "ServiceHost.exe.config")).Replace("127.0.0.1:8090/", BASE_ADDRESS))
        GetType(R_WCFUtility).GetField("_DefaultServiceUrl", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, "http://" & BASE_ADDRESS)
        _Process = Process.Start(New ProcessStartInfo("mono", "BPTFrontHost.exe") With {.WorkingDirectory = lcBin, .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim lcLine As String
        Do
            lcLine = _Process.StandardOutput.ReadLine()
        Loop Until lcLine Is Nothing OrElse lcLine.Contains(" services at ")
        If lcLine Is Nothing Then Throw New InvalidOperationException("ServiceHost stopped before opening its services")
    End Sub

    Public Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'BPF'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'BPF';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'BPF'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'BPF';" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
        For Each lcTable As String In _Tables
            Execute("DELETE FROM " & lcTable & " WHERE CPROPERTY_ID = 'BPF01'")
        Next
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

<CollectionDefinition("BPTFront")>
Public Class BPTFrontCollection
    Implements ICollectionFixture(Of BPTFrontFixture)
End Class

<Collection("BPTFront")>
Public Class BPTFrontTests
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>Answers each message box with peAnswer while poAction runs, keeping their texts.</summary>
    Private Sub WithBoxes(peAnswer As DialogResult, poAction As Action)
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             loBox.DialogResult = peAnswer
                                         Next
                                     End Sub
            loTimer.Start()
            poAction()
        End Using
    End Sub

    ''' <summary>The program's form, created and shown as the client's program list does.</summary>
    Private Shared Function Open(pcProgram As String) As R_FormBase
        Login.R_Logon(BPTFrontFixture.COMPANY, "admin", "admin123")
        Dim loForm As R_FormBase = New MainForm().R_OpenProgram(New ProgramDTO With {.CPROGRAM_ID = pcProgram, .CPROGRAM_NAME = pcProgram})
        Application.DoEvents()
        Return loForm
    End Function

    Private Shared Function Ctl(poForm As Object, pcName As String) As Object
        Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim loProp As PropertyInfo = poForm.GetType().GetProperty(pcName, leFlags)
        Return If(loProp IsNot Nothing, loProp.GetValue(poForm, Nothing), poForm.GetType().GetField(pcName, leFlags).GetValue(poForm))
    End Function

    Private Shared Function Status(pcRefNo As String) As String
        Return CStr(BPTFrontFixture.Scalar("SELECT CTRANSACTION_STATUS FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = '" & pcRefNo & "'"))
    End Function

    <Fact>
    Public Sub BPT00100_lists_the_property_requests_and_shows_one_with_its_work_items()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("BPT00100")
                Dim loList = CType(Ctl(loForm, "gvList"), R_RadGridView)
                Assert.Equal("BPF01", CStr(Ctl(loForm, "cmbProperty").SelectedValue))
                Assert.Contains("WP2024010001", loList.Rows.Select(Function(r) CStr(r.Cells("_CREFERENCE_NO").Value)))
                Dim loEntity = CType(Ctl(loForm, "bsForm"), BindingSource).Current
                Assert.Equal("WP2024010001 Andi", loEntity._CREFERENCE_NO & " " & loEntity._CPIC_NAME)
                Assert.Equal({"Ceiling repair", "Painting"}, CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) CStr(r.Cells("_CWORK_ITEM_LIST").Value)))
            End Using
        End Sub)
        Assert.Empty(_Boxes)
    End Sub

    <Fact>
    Public Sub BPT00100_refuses_to_edit_a_request_whose_work_is_over_and_takes_no_lock()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("BPT00100")
                Assert.Equal("20240112", CType(Ctl(loForm, "bsForm"), BindingSource).Current._CWORK_SCH_DATE_TO)
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(loForm, "btnEdit"), {EventArgs.Empty})
                Application.DoEvents()
            End Using
        End Sub)
        Assert.Contains("This record cannot be edited.", String.Join("|", _Boxes))
        Assert.Equal(0L, CLng(BPTFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPT_TRANSACTION_HD'")))
    End Sub

    <Fact>
    Public Sub BPT00300_opens_a_request_from_the_inquiry_read_only_with_its_goods()
        Login.R_Logon(BPTFrontFixture.COMPANY, "admin", "admin123")
        WithBoxes(DialogResult.OK, Sub()
            Using loForm As New BPT00300Front.BPT00300
                GetType(R_FormBase).GetField("_Parameter", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(loForm,
                    New BPT00300Front.BPT00300ServiceRef.BPT00300DTO With {._CPROPERTY_ID = "BPF01", ._CREFERENCE_NO = "RG-1"})
                loForm.Show()
                Application.DoEvents()
                Dim loEntity = CType(Ctl(loForm, "bsForm"), BindingSource).Current
                Assert.Equal("RG-1 Budi PT Angkut 2024-02-03", loEntity._CREFERENCE_NO & " " & loEntity._CPIC_NAME & " " & loEntity._CVENDOR_NAME & " " & Format(CDate(loEntity._DWORK_SCH_DATE_FROM), "yyyy-MM-dd"))
                Assert.Equal({"Desk 3"}, CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) r.Cells("_CWORK_ITEM_LIST").Value & " " & r.Cells("_IQTY").Value))
                Assert.True(loForm.Controls.OfType(Of TableLayoutPanel).Single().Controls.OfType(Of R_RadTextBox).All(Function(t) t.ReadOnly))
            End Using
        End Sub)
        Assert.Empty(_Boxes)
    End Sub

    ''' <summary>Opens BPT00400, puts request pcRefNo in front and answers Yes to the button's question.</summary>
    Private Sub Decide(pcRefNo As String, pcButton As String)
        WithBoxes(DialogResult.Yes, Sub()
            Using loForm = Open("BPT00400")
                Dim loList = CType(Ctl(loForm, "gvList"), R_RadGridView)
                loList.CurrentRow = loList.Rows.Single(Function(r) CStr(r.Cells("_CREFERENCE_NO").Value) = pcRefNo)
                Assert.Equal(pcRefNo, CType(Ctl(loForm, "bsForm"), BindingSource).Current._CREFERENCE_NO)
                Ctl(loForm, pcButton).GetType().GetMethod("PerformClick").Invoke(Ctl(loForm, pcButton), Nothing)
                Application.DoEvents()
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub BPT00400_approves_a_submitted_overtime_request_of_the_list()
        Decide("OT-1", "btnApprove")
        Assert.Equal("03", Status("OT-1"))
    End Sub

    <Fact>
    Public Sub BPT00400_rejects_a_submitted_overtime_request_of_the_list()
        Decide("OT-2", "btnReject")
        Assert.Equal("09", Status("OT-2"))
    End Sub
End Class
