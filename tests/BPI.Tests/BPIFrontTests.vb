Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports AccessButtonBack
Imports MySqlConnector
Imports R_Client
Imports R_Common
Imports R_FrontEnd

' As in SAMC.Tests: beside the back tests in parallel, a screen's web request can wait for good.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts bin/ServiceHost.exe as BPIFrontHost.exe on its own port with the rows of the screen tests: company BPQ with its
''' own licence row, admin on property BPQ01 with two tenants and three e-forms (QW-1 approved and ongoing with two work
''' items, QG-1 draft, QO-1 rejected).
''' </summary>
Public Class BPIFrontFixture
    Implements IDisposable

    ''' <summary>
    ''' Company id used both for the seeded rows and for the logon in Open. Cleanup and the seed SQL
    ''' spell 'BPQ' out as a literal, so changing this constant also means changing those strings.
    ''' </summary>
    Public Const COMPANY As String = "BPQ"
    ''' <summary>
    ''' Address handed to StartHost along with the host's name. It is used nowhere else in this
    ''' file.
    ''' </summary>
    Private Const BASE_ADDRESS As String = "127.0.0.1:8186/"
    ''' <summary>
    ''' The host started by the constructor, kept so that Dispose can stop it when the collection's
    ''' tests are done.
    ''' </summary>
    Private ReadOnly _Process As Process

    ''' <summary>
    ''' The order matters: the client is started first, then leftover rows are removed, the rows are
    ''' inserted, and only then is the host started, so the host's first request already sees the
    ''' seed. Without the leading Cleanup, rows left by a run that never reached Dispose would sit
    ''' beside the new ones and lengthen every list the tests assert on.
    ''' </summary>
    Public Sub New()
        ' Folder of the test assembly, passed to StartHost as the place to find the host.
        Dim lcBin As String = Path.GetDirectoryName(GetType(BPIFrontFixture).Assembly.Location)
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' Clears the same rows Dispose clears, so a crashed earlier run leaves no trace.
        Cleanup()
        ' All statements go in one command through Scalar. The reference dates fall on 5, 10 and
        ' 12 January 2024, inside the January period used by the BPR00100 tests. QG-1 is created
        ' by the tenant id 'Q002' and the other two by 'admin', which gives the two different
        ' creator names BPI00200 expects. Only QW-1 gets detail rows.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('BPQ', 'BPI screens', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('BPQ', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('BPQ', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO BPM_PROPERTY (CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, CCO_EMAIL, CPROPERTY_STATUS) VALUES ('BPQ', 'BPQ01', 'Bay Plaza', 'bay@localhost', '08');" &
                "INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION) VALUES ('BPQ', 'BPQ01', 'admin', 0);" &
                "INSERT INTO BPM_TENANT (CPROPERTY_ID, CTENANT_ID, CTENANT_NAME, CEMAIL_ADDRESS) VALUES ('BPQ01', 'Q001', 'PT Satu', 'satu@localhost'), ('BPQ01', 'Q002', 'CV Dua', 'dua@localhost');" &
                "INSERT INTO BPM_TENANT_PROPERTY (CPROPERTY_ID, CTENANT_ID, CSEQ_NO, CUNIT_TYPE, CUNIT_TYPE_NAME) VALUES ('BPQ01', 'Q001', 1, 'SHOP', 'Shop'), ('BPQ01', 'Q002', 1, 'OFFICE', 'Office');" &
                "INSERT INTO GSM_TRANSACTION_CODE (CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME) VALUES ('BPQ01', '110010', 'Fit-out Work Permit'), ('BPQ01', '110020', 'Fit-out Goods In/Out'), ('BPQ01', '110040', 'Overtime Request');" &
                "INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CPIC_NAME, CTRANSACTION_STATUS, CWORKING_STATUS, CCREATE_BY) VALUES " &
                "('BPQ01', '110010', 'QW-1', '20240105', 'Q001', 'SHOP', 'Andi', '03', '01', 'admin'), ('BPQ01', '110020', 'QG-1', '20240110', 'Q002', 'OFFICE', 'Budi', '00', '', 'Q002')," &
                "('BPQ01', '110040', 'QO-1', '20240112', 'Q002', 'OFFICE', 'Cici', '09', '', 'admin');" &
                "INSERT INTO BPT_TRANSACTION_DT (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, ISEQ_NO, CREFERENCE_DATE, CWORK_ITEM_LIST, IQTY) VALUES " &
                "('BPQ01', '110010', 'QW-1', 1, '20240105', 'Wiring', 1), ('BPQ01', '110010', 'QW-1', 2, '20240105', 'Painting', 1)")
        ' Started last, once its rows exist; the process is kept so Dispose can kill it.
        _Process = StartHost(lcBin, "BPIFrontHost", BASE_ADDRESS)
    End Sub

    ''' <summary>
    ''' Shared so the constructor can run it before seeding. Attachments are deleted before the
    ''' outbox because their subquery finds the e-mails through GST_EMAIL_OUTBOX; the other order
    ''' would leave the attachments behind. Every logon in Open uses admin, so admin's failed-logon
    ''' counters and lockout are reset as well.
    ''' </summary>
    Public Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'BPQ'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'BPQ';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'BPQ'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'BPQ';" &
                "DELETE FROM GST_EMAIL_ATTACHMENT WHERE CEMAIL_ID IN (SELECT CEMAIL_ID FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'BPQ');" &
                "DELETE FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'BPQ';" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
        ' These tables are keyed by property rather than company, so they are cleared by 'BPQ01'.
        For Each lcTable As String In {"BPM_PROPERTY", "BPM_PROPERTY_USER", "BPM_TENANT", "BPM_TENANT_PROPERTY", "GSM_TRANSACTION_CODE", "BPT_TRANSACTION_HD", "BPT_TRANSACTION_DT"}
            Execute("DELETE FROM " & lcTable & " WHERE CPROPERTY_ID = 'BPQ01'")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill runs only while the host is still up; the rows are removed afterwards, so the host
        ' never runs without them.
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Opens a new connection on each call to the BIMASAKTI database. The password comes from
    ''' DB_PASSWORD when that variable is set, otherwise the local default is used. The result is
    ''' whatever ExecuteScalar gives for the first result, so statements that return no rows give
    ''' Nothing.
    ''' </summary>
    Public Shared Function Scalar(pcQuery As String) As Object
        Using loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                           If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
            loConn.Open()
            Return New MySqlCommand(pcQuery, loConn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Runs statements for their effect only, through the same connection code, and drops the
    ''' result.
    ''' </summary>
    Public Shared Sub Execute(pcQuery As String)
        Scalar(pcQuery)
    End Sub
End Class

''' <summary>
''' xUnit builds one BPIFrontFixture for every class in the "BPIFront" collection and disposes it
''' after their last test, so the host is started once for all these tests.
''' </summary>
<CollectionDefinition("BPIFront")>
Public Class BPIFrontCollection
    Implements ICollectionFixture(Of BPIFrontFixture)
End Class

''' <summary>
''' xUnit creates a new instance for each test, so each test starts with an empty _Boxes.
''' </summary>
<Collection("BPIFront")>
Public Class BPIFrontTests
    ''' <summary>
    ''' Texts of non-blank message boxes, plus messages of exceptions thrown by a poDialog handler,
    ''' in the order they appear. The tests assert its exact content, so an unexpected box fails
    ''' them.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>
    ''' While poAction runs, answers each message box with peAnswer keeping its text, and hands each other dialog it
    ''' opens to poDialog, then closes it.
    ''' </summary>
    Private Sub WithDialogs(peAnswer As DialogResult, poAction As Action, Optional poDialog As Action(Of Form) = Nothing)
        ' A Windows Forms timer ticks on the UI thread even while poAction is blocked inside a
        ' modal ShowDialog. Polling every 50 ms is the only way here to reach a dialog the action
        ' is waiting on. The Using block stops and disposes the timer once the action returns.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' Only modal forms are handled, so forms shown without a
                                         ' modal loop are left alone. ToList takes a snapshot
                                         ' because closing a form changes Application.OpenForms
                                         ' during the loop.
                                         For Each loForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                             ' The message box is told apart from other dialogs by
                                             ' its type name, and its text is read from the
                                             ' non-public field msgbox_text by reflection.
                                             If loForm.GetType().Name = "MessageBoxForm" Then
                                                 ' BPI00200 shows its empty R_Exception on each change of the property of page 2.
                                                 Dim lcText As String = CStr(loForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loForm))
                                                 ' After Trim, whitespace-only texts also count as
                                                 ' blank. Setting DialogResult on the modal form ends
                                                 ' its ShowDialog with that answer, so the screen
                                                 ' code continues as if the user had clicked it.
                                                 If lcText.Trim() <> "" Then _Boxes.Add(lcText)
                                                 loForm.DialogResult = peAnswer
                                             ElseIf poDialog IsNot Nothing Then
                                                 ' An exception from a handler is thrown inside the
                                                 ' timer's Tick, not inside the test, so it is
                                                 ' recorded in _Boxes where the test's Assert.Empty
                                                 ' will fail on it.
                                                 Try
                                                     poDialog(loForm)
                                                 Catch ex As Exception
                                                     _Boxes.Add(ex.Message)
                                                 End Try
                                                 ' The dialog is closed even when the handler failed,
                                                 ' so its modal loop returns and poAction can go on.
                                                 loForm.Close()
                                             End If
                                         Next
                                     End Sub
            ' Started before the action, because the action blocks at its first dialog.
            loTimer.Start()
            poAction()
        End Using
    End Sub

    ''' <summary>The program's form, created and shown as the client's program list does.</summary>
    Private Shared Function Open(pcProgram As String) As R_FormBase
        ' Logs on again before each screen, using the company the fixture granted to admin.
        Login.R_Logon(BPIFrontFixture.COMPANY, "admin", "admin123")
        ' Opens the screen through MainForm the way the program list does. The Using in each test
        ' disposes the form afterwards.
        Dim loForm As R_FormBase = New MainForm().R_OpenProgram(New ProgramDTO With {.CPROGRAM_ID = pcProgram, .CPROGRAM_NAME = pcProgram})
        ' Runs queued window messages so that work posted while the form opened is done before the
        ' test reads its controls.
        Application.DoEvents()
        Return loForm
    End Function

    ''' <summary>
    ''' Looks for a property with the name first and then a field, public or not. If neither exists,
    ''' GetField gives Nothing and the test fails with an exception. The result is an Object, so
    ''' callers reach members such as SelectedValue by late binding.
    ''' </summary>
    Private Shared Function Ctl(poForm As Object, pcName As String) As Object
        Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim loProp As PropertyInfo = poForm.GetType().GetProperty(pcName, leFlags)
        Return If(loProp IsNot Nothing, loProp.GetValue(poForm, Nothing), poForm.GetType().GetField(pcName, leFlags).GetValue(poForm))
    End Function

    ''' <summary>Clicks the button as a user does, also one on a page that is not shown.</summary>
    Private Shared Sub Click(poForm As Object, pcButton As String)
        ' OnClick is protected, hence reflection. It is looked up on Control but invoked
        ' virtually, so the button's own override runs and raises Click whether or not the button
        ' can be selected.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(poForm, pcButton), {EventArgs.Empty})
        ' Lets messages queued by the click handler run before the test checks the result.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' One string per grid row, in the grid's own row order, so the assertions also check the
    ''' order.
    ''' </summary>
    Private Shared Function Column(poGrid As Object, pcField As String) As String()
        Return CType(poGrid, R_RadGridView).Rows.Select(Function(r) CStr(r.Cells(pcField).Value)).ToArray()
    End Function

    <Fact>
    Public Sub BPI00100_finds_the_eforms_of_a_property_and_picks_the_screen_of_the_selected_one()
        ' Filled inside the action and checked after WithDialogs returns.
        Dim lcOpened As String = Nothing
        WithDialogs(DialogResult.OK, Sub()
            Using loForm = Open("BPI00100")
                ' The fixture assigns admin only to BPQ01, so the screen selects it when it opens.
                Assert.Equal("BPQ01", Ctl(loForm, "cmbProperty").SelectedValue)
                ' The e-form types are the three codes seeded for BPQ01, in code order.
                Assert.Equal({"110010", "110020", "110040"}, CType(Ctl(loForm, "bsType"), BindingSource).List.Cast(Of Object).Select(Function(x) CStr(x.CTRANSACTION_CODE)))
                ' All types, no period, and every status, so all three seeded e-forms are listed
                ' whatever their dates.
                Ctl(loForm, "cbAll").Checked = True
                Ctl(loForm, "cbPeriod").Checked = False
                Ctl(loForm, "cbAllTrxStatus").Checked = True
                Ctl(loForm, "cbAllRealStatus").Checked = True
                Click(loForm, "btnGenerateInquiry")
                ' This order matches both the code order and the insert order, so it does not show
                ' which of the two the screen sorts by.
                Assert.Equal({"QW-1", "QG-1", "QO-1"}, Column(Ctl(loForm, "gv"), "_CREFERENCE_NO"))
                ' The seeded statuses '03', '00' and '09' are shown here as Approved, Draft and
                ' Rejected.
                Assert.Equal({"Approved", "Draft", "Rejected"}, Column(Ctl(loForm, "gv"), "_CTRANSACTION_STATUS_DESC"))

                ' The detail button's own handler picks the e-form's screen and its parameter (the screen opens modally).
                CType(Ctl(loForm, "bsGrid"), BindingSource).Position = 0
                ' The handler takes two ByRef arguments; Invoke writes their new values back into
                ' this array: the form to open in slot 0 and its parameter in slot 1.
                Dim laArgs As Object() = {Nothing, Nothing}
                loForm.GetType().GetMethod("btnDetail_R_Before_Open_Form", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, laArgs)
                ' The parameter is read by late binding, so a renamed field shows up only at run
                ' time.
                lcOpened = laArgs(0).GetType().FullName & " " & laArgs(1)._CPROPERTY_ID & " " & laArgs(1)._CREFERENCE_NO
                ' The screen is disposed without being shown, so no modal window stays open.
                CType(laArgs(0), Form).Dispose()
                loForm.Close()
            End Using
        End Sub)
        Assert.Empty(_Boxes)
        ' Row 0 of bsGrid is QW-1, so the handler must pick the BPT00100 screen for property BPQ01
        ' and reference QW-1.
        Assert.Equal("BPT00100Front.BPT00100 BPQ01 QW-1", lcOpened)
    End Sub

    <Fact>
    Public Sub BPI00100_asks_for_a_transaction_status()
        WithDialogs(DialogResult.OK, Sub()
            Using loForm = Open("BPI00100")
                ' Only the working-status option is enabled and ticked here. The expected box
                ' shows that no transaction status is ticked when the screen opens, and the screen
                ' then refuses the search.
                Ctl(loForm, "cbAllRealStatus").Enabled = True
                Ctl(loForm, "cbAllRealStatus").Checked = True
                Click(loForm, "btnGenerateInquiry")
                ' The refused search leaves the grid without rows.
                Assert.Empty(Column(Ctl(loForm, "gv"), "_CREFERENCE_NO"))
                loForm.Close()
            End Using
        End Sub)
        ' Exactly one box, answered with OK.
        Assert.Contains("Please tick at least one transaction status.", Assert.Single(_Boxes))
    End Sub

    <Fact>
    Public Sub BPI00200_lists_the_transactions_of_a_tenant_and_of_a_type()
        Dim lcTenants As String = Nothing
        WithDialogs(DialogResult.OK, Sub()
            Using loForm = Open("BPI00200")
                ' The lookup opens modally; the handler passed below reads its tenant list and
                ' WithDialogs then closes it, so the tenant id is typed by hand next.
                Click(loForm, "btnLookUpTenant")
                Ctl(loForm, "txtTenantId").Text = "Q002"
                Click(loForm, "btnFind")
                ' Tenant Q002 owns QG-1 and QO-1. QG-1 was created by the tenant's own id and
                ' shows the tenant's name; QO-1 was created by admin and shows "Administrator".
                Assert.Equal({"QG-1", "QO-1"}, Column(Ctl(loForm, "gv"), "_CREFERENCE_NO"))
                Assert.Equal({"CV Dua", "Administrator"}, Column(Ctl(loForm, "gv"), "_CCREATE_BY_NAME"))

                ' A search by type covers every tenant: code 110010 finds only QW-1, which belongs
                ' to tenant Q001.
                Ctl(loForm, "cmbTransType").SelectedValue = "110010"
                Click(loForm, "btnFind2")
                Assert.Equal({"QW-1"}, Column(Ctl(loForm, "gv2"), "_CREFERENCE_NO"))
                Assert.Equal({"PT Satu"}, Column(Ctl(loForm, "gv2"), "_CTENANT_NAME"))
                loForm.Close()
            End Using
        End Sub, Sub(loLookup) lcTenants = String.Join(" ", Column(Ctl(loLookup, "gv"), "_CTENANT_ID")))
        Assert.Empty(_Boxes)
        ' The lookup lists both seeded tenants of BPQ01 in id order.
        Assert.Equal("Q001 Q002", lcTenants)
    End Sub

    <Fact>
    Public Sub BPR00100_gets_the_summary_of_a_property_and_period_for_its_report()
        ' One slot, for the handler's single ByRef argument, which Invoke fills with the report
        ' rows.
        Dim loData As Object() = {Nothing}
        WithDialogs(DialogResult.OK, Sub()
            Using loForm = Open("BPR00100")
                Assert.Equal("BPQ01", Ctl(loForm, "cmbProperty").SelectedValue)
                Assert.Equal("Print", Ctl(loForm, "btnPrint").Text)
                ' January 2024 covers the 5th, 10th and 12th, so every seeded e-form counts.
                Ctl(loForm, "dtpFrom").Value = New Date(2024, 1, 1)
                Ctl(loForm, "dtpTo").Value = New Date(2024, 1, 31)
                ' summary mode, as the screen opens: its e-form and status filters are off and unticked
                Assert.False(Ctl(loForm, "pnlDetail").Enabled OrElse Ctl(loForm, "cbAllTrxStatus").Checked)
                ' The print button's own data handler (the report itself is shown modally).
                loForm.GetType().GetMethod("btnPrint_R_GetData", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, loData)
                loForm.Close()
            End Using
        End Sub)
        Assert.Empty(_Boxes)
        ' The rows are read by late binding as they come from the service.
        Dim loRows = CType(loData(0), IEnumerable).Cast(Of Object).ToList()
        ' One row per code. Only QW-1 ('03', shown as Approved) counts as approved, so 110010 has
        ' 1 and the others 0. QO-1 under 110040 supplies the 1 in IREJECTED of the third row.
        Assert.Equal({"110010 1", "110020 0", "110040 0"}, loRows.Select(Function(x) x.CTRANSACTION_CODE & " " & x.IAPPROVED))
        Assert.Equal(1, loRows(2).IREJECTED)
    End Sub

    <Fact>
    Public Sub BPR00100_prints_and_emails_the_selected_eform()
        ' For the sub-report handler, slot 0 receives the data and slot 1 names the sub-report
        ' being asked for, here the work-permit one.
        Dim laData As Object() = {Nothing}, laItems As Object() = {Nothing, "BPR00100FOWorkingPermitSubReport.rpt"}
        ' Yes answers both the e-mail question and the following success box.
        WithDialogs(DialogResult.Yes, Sub()
            Using loForm = Open("BPR00100")
                Ctl(loForm, "rbSelectedeForm").IsChecked = True
                Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
                ' What the e-form lookup returns.
                loForm.GetType().GetMethod("btnlSelectedeForm_R_Return_LookUp", leFlags).Invoke(loForm, {New BPR00100Front.BPR00100ServiceRef.BPR00100DTO With {
                    ._CREFERENCE_NO = "QW-1", ._CTRANSACTION_CODE = "110010", ._CTENANT_ID = "Q001"}})
                ' With the e-form set by the lookup, the data holds QW-1 alone.
                loForm.GetType().GetMethod("btnPrint_R_GetData", leFlags).Invoke(loForm, laData)
                ' The work items of QW-1, in their ISEQ_NO order.
                loForm.GetType().GetMethod("btnPrint_R_GetSubReportData", leFlags).Invoke(loForm, laItems)
                ' the report is found in the program's folder also when the program was started from another one
                Dim lcFolder As String = Directory.GetCurrentDirectory()
                ' The current folder is restored in Finally, so even a failing click does not
                ' leave later tests in the temp folder.
                Directory.SetCurrentDirectory(Path.GetTempPath())
                Try
                    ' Asks first, then sends, then reports success; WithDialogs answers Yes to
                    ' both boxes.
                    Click(loForm, "btnEmail")
                Finally
                    Directory.SetCurrentDirectory(lcFolder)
                End Try
                loForm.Close()
            End Using
        End Sub)
        Assert.Equal({"QW-1"}, CType(laData(0), IEnumerable).Cast(Of Object).Select(Function(x) CStr(x.CREFERENCE_NO)))
        Assert.Equal({"Wiring", "Painting"}, CType(laItems(0), IEnumerable).Cast(Of Object).Select(Function(x) CStr(x.CWORK_ITEM_LIST)))
        Assert.Equal({"Send the selected e-form by e-mail?", "Success"}, _Boxes)
        ' One outbox row for company BPQ, sent to tenant Q001's address, with one attachment
        ' joined by CEMAIL_ID. The count confirms the PDF was attached.
        Assert.Equal("satu@localhost 1", BPIFrontFixture.Scalar("SELECT CONCAT(o.CEMAIL_TO, ' ', COUNT(a.CEMAIL_ID)) FROM GST_EMAIL_OUTBOX o LEFT JOIN GST_EMAIL_ATTACHMENT a ON a.CEMAIL_ID = o.CEMAIL_ID WHERE o.CCOMPANY_ID = 'BPQ' GROUP BY o.CEMAIL_ID"))
        ' the attached PDF draws each value whole, the e-form's and its work items'
        Dim laPdf = CType(BPIFrontFixture.Scalar("SELECT a.OFILE FROM GST_EMAIL_OUTBOX o JOIN GST_EMAIL_ATTACHMENT a ON a.CEMAIL_ID = o.CEMAIL_ID WHERE o.CCOMPANY_ID = 'BPQ'"), Byte())
        ' The PDF is opened from the stored bytes in import mode, which is only used for reading
        ' here.
        Using loPdf = PdfSharp.Pdf.IO.PdfReader.Open(New MemoryStream(laPdf), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            ' Collects the string operand of every Tj text operator on every page, one entry per
            ' operator.
            Dim laTexts = loPdf.Pages.Cast(Of PdfSharp.Pdf.PdfPage).SelectMany(Function(p) PdfSharp.Pdf.Content.ContentReader.ReadContent(p).OfType(Of PdfSharp.Pdf.Content.Objects.COperator)) _
                               .Where(Function(o) o.OpCode.Name = "Tj").Select(Function(o) CType(o.Operands(0), PdfSharp.Pdf.Content.Objects.CString).Value).ToList()
            ' Contains compares whole strings, so a value split over several Tj operators would
            ' not match.
            Assert.Contains("CREFERENCE_NO: QW-1", laTexts)
            Assert.Contains("CWORK_ITEM_LIST: Painting", laTexts)
        End Using
    End Sub

    <Fact>
    Public Sub BPR00100_sends_no_email_and_no_success_when_the_user_answers_No()
        ' Read as a text before the action and compared afterwards, since an earlier test in the
        ' same collection may already have sent an e-mail.
        Dim lcBefore As String = CStr(BPIFrontFixture.Scalar("SELECT COUNT(*) FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'BPQ'"))
        ' No is given to the e-mail question, which must then end the action.
        WithDialogs(DialogResult.No, Sub()
            Using loForm = Open("BPR00100")
                Ctl(loForm, "rbSelectedeForm").IsChecked = True
                loForm.GetType().GetMethod("btnlSelectedeForm_R_Return_LookUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, {New BPR00100Front.BPR00100ServiceRef.BPR00100DTO With {
                    ._CREFERENCE_NO = "QW-1", ._CTRANSACTION_CODE = "110010", ._CTENANT_ID = "Q001"}})
                Click(loForm, "btnEmail")
                loForm.Close()
            End Using
        End Sub)
        ' Only the question appears; no success box follows.
        Assert.Equal({"Send the selected e-form by e-mail?"}, _Boxes)
        Assert.Equal(lcBefore, CStr(BPIFrontFixture.Scalar("SELECT COUNT(*) FROM GST_EMAIL_OUTBOX WHERE CCOMPANY_ID = 'BPQ'")))
    End Sub

    <Fact>
    Public Sub BPR00100_reports_a_period_from_after_to_once_on_print_and_email()
        ' Each box containing the text is checked for how often it occurs: its length minus the
        ' length without the text, divided by the text's length. A box that named the error twice
        ' would give 2, not 1.
        Const PS004 As String = "The period from date may not be after the period to date."
        WithDialogs(DialogResult.Yes, Sub()
            Using loForm = Open("BPR00100")
                Ctl(loForm, "rbSelectedeForm").IsChecked = True
                loForm.GetType().GetMethod("btnlSelectedeForm_R_Return_LookUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, {New BPR00100Front.BPR00100ServiceRef.BPR00100DTO With {
                    ._CREFERENCE_NO = "QW-1", ._CTRANSACTION_CODE = "110010", ._CTENANT_ID = "Q001"}})
                ' The from date is one month after the to date.
                Ctl(loForm, "dtpFrom").Value = New Date(2024, 2, 1)
                Ctl(loForm, "dtpTo").Value = New Date(2024, 1, 1)
                ' Print comes first and e-mail second; the e-mail's question is answered Yes
                ' before its error appears.
                Click(loForm, "btnPrint")
                Click(loForm, "btnEmail")
                loForm.Close()
            End Using
        End Sub)
        ' one box from the print button, one after the e-mail question, each naming the error once
        Assert.Equal({1, 1}, _Boxes.Where(Function(b) b.Contains(PS004)).Select(Function(b) (b.Length - b.Replace(PS004, "").Length) \ PS004.Length))
    End Sub

    <Fact>
    Public Sub BPR00100_lookups_list_the_eforms_tenants_and_unit_types_of_the_property()
        ' One entry per lookup, in the order the lookups were opened.
        Dim loLists As New List(Of String)
        WithDialogs(DialogResult.OK, Sub()
            Using loForm = Open("BPR00100")
                ' Each click opens a modal lookup that the handler below reads before WithDialogs
                ' closes it.
                For Each lcButton As String In {"btnlSelectedeForm", "btnlSelectedTenant", "btnlSelectedUnit"}
                    Click(loForm, lcButton)
                Next
                loForm.Close()
            End Using
        End Sub, Sub(loLookup)
            ' The e-form lookup fills its grid only after a type is chosen and searched; for
            ' 110010 that is QW-1 alone.
            If loLookup.GetType().Name = "BPR00100LookUp" Then
                Ctl(loLookup, "cmbeFormType").SelectedValue = "110010"
                Click(loLookup, "btnSearch")
            End If
            ' The field to read is chosen by the lookup's type name: the e-form reference, the
            ' tenant id, or otherwise the unit type.
            Dim lcField As String = If(loLookup.GetType().Name = "BPR00100LookUp", "_CREFERENCE_NO", If(loLookup.GetType().Name = "BPR00100LookUpT", "_CTENANT_ID", "_CUNIT_TYPE"))
            ' Values are read from each row's bound item by reflection instead of from grid cells.
            loLists.Add(loLookup.GetType().Name & ": " & String.Join(" ", CType(Ctl(loLookup, "gv"), R_RadGridView).Rows.Select(
                Function(r) CStr(r.DataBoundItem.GetType().GetProperty(lcField).GetValue(r.DataBoundItem, Nothing)))))
        End Sub)
        Assert.Empty(_Boxes)
        ' Units come as OFFICE then SHOP, while tenants come as Q001 (SHOP) then Q002 (OFFICE), so
        ' the unit list is not ordered by tenant.
        Assert.Equal({"BPR00100LookUp: QW-1", "BPR00100LookUpT: Q001 Q002", "BPR00100LookUpU: OFFICE SHOP"}, loLists)
    End Sub
End Class
