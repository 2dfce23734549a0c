Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports AccessButtonBack
Imports R_Client
Imports R_Common
Imports R_FrontEnd
Imports Xunit

''' <summary>
''' Puts every test of BpmFrontTests in one xUnit collection, so the tests share a single
''' HostFixture and run one after another, never in parallel. That matters because they all use the
''' same company rows and the same client session state.
''' </summary>
<CollectionDefinition("BPMFront")>
Public Class BpmFrontCollection
    Implements ICollectionFixture(Of HostFixture)
End Class

''' <summary>
''' The BPM screens as the client opens them: admin logs on to company TBM (with its own licence
''' row) and opens each program from the program list. Rows of the tests use ids starting with TBM.
''' </summary>
<Collection("BPMFront")>
Public Class BpmFrontTests
    Implements IDisposable

    ''' <summary>
    ''' This is the company the client logs on with. The seed and cleanup SQL write 'TBM' as a
    ''' literal, so changing this value also means changing those strings.
    ''' </summary>
    Private Const COMPANY As String = "TBM"
    ''' <summary>
    ''' Holds the text of each message box the timer answered, in the order seen. Tests check
    ''' _Boxes(0), _Boxes(1) or Last(). Open fails on any non-empty text here and then clears the
    ''' list, so a test only sees boxes raised after its program opened.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)
    ''' <summary>
    ''' Records every modal form the timer has handled, so a form still open on a later tick is not
    ''' answered or handed to a pop-up callback a second time. Dispose uses it to dispose each of
    ''' those forms.
    ''' </summary>
    Private ReadOnly _Seen As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread. It keeps ticking inside the message loop of
    ''' any ShowDialog, so modal boxes get answered while the test code that raised them is blocked
    ''' waiting for them.
    ''' </summary>
    Private WithEvents _Timer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' The result given to message boxes. WithDialogs changes it for one action, and the default of
    ''' OK is restored afterwards.
    ''' </summary>
    Private _Answer As DialogResult = DialogResult.OK
    ''' <summary>
    ''' The callback for a modal form that is not a message box. While it is Nothing, such forms are
    ''' cancelled.
    ''' </summary>
    Private _PopUp As Action(Of Form)
    Private ReadOnly _Main As MainForm

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets fresh seed rows, a new logon
    ''' and a new main form. Cleanup runs first so that rows left by a run that stopped before
    ''' Dispose do not sit beside the new seed.
    ''' </summary>
    Public Sub New()
        Cleanup()
        ' The seed gives admin the four BPM programs, two properties TBM1 and TBM2 both assigned
        ' to admin, and approval codes BP00100 (option 0) and BP00300 (option 1), each with admin
        ' as approver. It also adds users tbmuser and tbmuser2 and two transaction codes on TBM1.
        ' The tests expect exactly these rows, for example the two grid rows and the single
        ' approver listed for BP00300.
        HostFixture.Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('TBM', 'BPM test', 'SMTP01');" &
                            "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('TBM', 'admin', 'ADMIN');" &
                            "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('TBM', 'CONCURRENT USER', 5, 30);" &
                            "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES " &
                            "('TBM', 'ADMIN', 'BPM00100', 'A,U,D'), ('TBM', 'ADMIN', 'BPM00200', 'A,U,D'), ('TBM', 'ADMIN', 'BPM00300', 'U'), ('TBM', 'ADMIN', 'BPM00500', 'U');" &
                            "INSERT INTO BPM_PROPERTY (CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, CCITY, CSTATE_ID, CCOUNTRY_ID, CCONTACT_NAME, CCONTACT_EMAIL, CPROPERTY_STATUS, DCREATE_DATE, DUPDATE_DATE) VALUES " &
                            "('TBM', 'TBM1', 'Test Tower', 'JKT', 'DKI', 'ID', 'Budi', 'budi@localhost', '08', NOW(), NOW()), ('TBM', 'TBM2', 'Test Court', 'BDG', 'JBR', 'ID', 'Sari', 'sari@localhost', '00', NOW(), NOW());" &
                            "INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE) VALUES ('TBM', 'TBM1', 'admin', 0, '', ''), ('TBM', 'TBM2', 'admin', 0, '', '');" &
                            "INSERT INTO GSM_ACTIVITY_APPROVAL (CCOMPANY_ID, CAPPROVAL_CODE, CAPV_LOG_GRP, IAPPROVAL_OPTION, CUPDATE_BY, DUPDATE_DATE) VALUES ('TBM', 'BP00100', 'BPM', 0, 'admin', NOW()), ('TBM', 'BP00300', 'BPM', 1, 'admin', NOW());" &
                            "INSERT INTO GSX_ACTAPPV_USER (CCOMPANY_ID, CAPPROVAL_CODE, CAPPROVAL_USER, CCREATE_BY, DCREATE_DATE) VALUES ('TBM', 'BP00300', 'admin', 'admin', NOW()), ('TBM', 'BP00100', 'admin', 'admin', NOW());" &
                            "INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME) VALUES ('tbmuser', 'TBM User'), ('tbmuser2', 'TBM User 2');" &
                            "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('TBM', 'tbmuser', 'ADMIN'), ('TBM', 'tbmuser2', 'ADMIN');" &
                            "INSERT INTO GSM_TRANSACTION_CODE (CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME) VALUES ('TBM1', '110010', 'Working Permit'), ('TBM1', '110020', 'Goods Permit')")
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' The timer is started before logon, so any box raised while logging on or loading the
        ' main form is answered OK instead of blocking the constructor.
        _Timer.Start()
        Login.R_Logon(COMPANY, "admin", "admin123")
        _Main = New MainForm
        ' Shown modelessly, so the timer leaves the main form alone; only modal forms are
        ' answered.
        _Main.Show()
        ' Lets the main form's pending messages run before a test searches its program list.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Removes every row keyed to company TBM, to property or reference ids starting with TBM, and
    ''' to users starting with tbmuser. It also deletes user locks on any table whose name starts
    ''' with BPM or GS, whatever their company. It runs both before seeding and after each test.
    ''' </summary>
    Private Shared Sub Cleanup()
        HostFixture.Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'TBM'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'TBM';" &
                            "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'TBM'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'TBM';" &
                            "DELETE FROM SAM_MENU_PROGRAM WHERE CCOMPANY_ID = 'TBM'; DELETE FROM BPM_PROPERTY WHERE CCOMPANY_ID = 'TBM';" &
                            "DELETE FROM BPM_PROPERTY_USER WHERE CCOMPANY_ID = 'TBM'; DELETE FROM GSM_ACTIVITY_APPROVAL WHERE CCOMPANY_ID = 'TBM';" &
                            "DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'TBM'; DELETE FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID LIKE 'TBM%';" &
                            "DELETE FROM GST_ACTIVITY_APPROVAL_LOG WHERE CREFERENCE_NO LIKE 'TBM%'; DELETE FROM BPM_TENANT WHERE CPROPERTY_ID LIKE 'TBM%';" &
                            "DELETE FROM BPM_TENANT_PROPERTY WHERE CPROPERTY_ID LIKE 'TBM%'; DELETE FROM BPM_TENANT_DOCUMENT WHERE CPROPERTY_ID LIKE 'TBM%';" &
                            "DELETE FROM BPM_TERM_CONDITION WHERE CPROPERTY_ID LIKE 'TBM%'; DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME LIKE 'BPM%' OR CTABLE_NAME LIKE 'GS%'; DELETE FROM SAM_USER WHERE CUSER_ID LIKE 'tbmuser%'")
    End Sub

    ''' <summary>
    ''' The main form is closed first, then the dialogs the timer saw are disposed, the timer stops,
    ''' and the database rows go last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _Main.Close()
        ' dialogs closed are not disposed; left to the finalizer they may fail at the end of the run
        For Each loForm In _Seen
            loForm.Dispose()
        Next
        ' Disposing the timer ends its ticks; any box shown after this point would no longer be
        ' answered.
        _Timer.Dispose()
        ' Also removes what the screens wrote during the test, such as locks, approval logs,
        ' tenants and new properties, before the next test seeds again.
        Cleanup()
    End Sub

    ''' <summary>
    ''' Opens a program the way the menu does. It finds the one list item whose text is the program
    ''' id and passes that item's Tag to R_OpenProgram. Single throws if the program is not granted
    ''' in SAM_MENU_PROGRAM. Boxes raised while opening are answered OK. Any box with non-empty
    ''' text, including ones left from logon, fails the test with all texts joined by "|". Boxes
    ''' with empty text are allowed. The list is then cleared.
    ''' </summary>
    Private Function Open(pcProgramId As String) As R_FormBase
        Dim loForm As R_FormBase = Nothing
        WithDialogs(DialogResult.OK, Sub()
                                         ' DoEvents runs the new form's queued messages, so its
                                         ' load work and any boxes it raises happen inside this
                                         ' call and are caught by the check below.
                                         loForm = _Main.R_OpenProgram(_Main.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = pcProgramId).Tag)
                                         Application.DoEvents()
                                     End Sub)
        ' For example, boxes "A" and "" give an exception with message "A|"; boxes "" and "" pass.
        If _Boxes.Any(Function(x) x <> "") Then Throw New InvalidOperationException(String.Join("|", _Boxes))
        _Boxes.Clear()
        Return loForm
    End Function

    ''' <summary>
    ''' Reads a private instance field whose name is pcName with an underscore in front;
    ''' "bsUserCombo" reads _bsUserCombo. If no such field exists, GetField returns Nothing and the
    ''' call fails with a NullReferenceException. A value of another type makes CType throw.
    ''' </summary>
    Private Shared Function Field(Of T)(poForm As Object, pcName As String) As T
        Return CType(poForm.GetType().GetField("_" & pcName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(poForm), T)
    End Function

    ''' <summary>
    ''' Wraps HostFixture.Scalar for queries that give one text value. Counts and null checks call
    ''' HostFixture.Scalar directly instead, so they can compare a Long or Nothing.
    ''' </summary>
    Private Shared Function Stored(pcQuery As String) As String
        Return CStr(HostFixture.Scalar(pcQuery))
    End Function

    ''' <summary>
    ''' Runs poAction while answering each message box with peAnswer (its text is kept) and each
    ''' pop-up through poPopUp (the pop-up form is handed in); outside it boxes are answered OK.
    ''' </summary>
    Private Sub WithDialogs(peAnswer As DialogResult, poAction As Action, Optional poPopUp As Action(Of Form) = Nothing)
        ' The answer and the callback stay active only while poAction runs. A pop-up callback runs
        ' later, from the pop-up's own message loop, but always while poAction is still blocked in
        ' that pop-up's ShowDialog.
        _Answer = peAnswer
        _PopUp = poPopUp
        ' These calls do not nest: an inner WithDialogs would reset both settings to their
        ' defaults when it returns, dropping the outer ones.
        Try
            poAction()
        Finally
            ' Finally restores the defaults even when an assertion inside poAction throws, so a
            ' Yes answer or a callback cannot carry over into later steps or into Dispose.
            _Answer = DialogResult.OK
            _PopUp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' On each tick this takes every open modal form not handled yet. It copies the list first
    ''' because answering a form changes Application.OpenForms. A message box gets _Answer, and its
    ''' text is recorded. Any other modal form goes to the callback, or is cancelled when there is
    ''' none. Setting DialogResult on a modal form closes it and lets its ShowDialog return.
    ''' </summary>
    Private Sub Answer(sender As Object, e As EventArgs) Handles _Timer.Tick
        ' Modal is true only for forms shown with ShowDialog, so program forms and the main form,
        ' shown with Show, are never touched.
        For Each loForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not _Seen.Contains(f)).ToList()
            ' A form is marked before it is handled, so it is handled only once. A pop-up that
            ' stays open while its callback works is skipped on later ticks, and a form object
            ' shown modally a second time would be skipped too.
            _Seen.Add(loForm)
            If loForm.GetType().Name = "MessageBoxForm" Then
                ' Message boxes are recognised by their type name, and their text is read from the
                ' private field msgbox_text. Both names are tied to the box implementation the
                ' client shows.
                _Boxes.Add(CStr(loForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loForm)))
                loForm.DialogResult = _Answer
            ElseIf _PopUp IsNot Nothing Then
                ' after this tick, so that the pop-up's own message boxes are answered too
                Dim loPopUp = _PopUp, loShown = loForm
                ' The callback and form are copied into locals so the queued call keeps them even
                ' if WithDialogs resets _PopUp first. The callback must close the pop-up itself,
                ' by setting DialogResult or pressing its OK button, or the ShowDialog that opened
                ' it never returns.
                loForm.BeginInvoke(New MethodInvoker(Sub() loPopUp(loShown)))
            Else
                ' Cancelling an unexpected pop-up keeps the test from hanging on it.
                loForm.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>
    ''' Presses the first child control of the pop-up's single R_ReturnPopUp as a Button. Single
    ''' throws if the pop-up has none or more than one. Button.PerformClick does nothing while the
    ''' button cannot be selected, so this only works on a visible, enabled button.
    ''' </summary>
    Private Shared Sub ClickOK(poPopUp As Form)
        CType(poPopUp.Controls.OfType(Of R_ReturnPopUp).Single().Controls(0), Button).PerformClick()
    End Sub

    ''' <summary>Clicks a button as the user does, also one on a page that is not in front.</summary>
    Private Shared Sub Click(poButton As Control)
        ' Calling the protected OnClick raises Click even when the control is hidden behind
        ' another page or not selectable. So, unlike a user, a test can also press a disabled
        ' button.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(poButton, {EventArgs.Empty})
    End Sub

    ''' <summary>Hands the typed values to the record, as leaving each field does.</summary>
    Private Shared Sub Written(ParamArray poControls() As Control)
        ' Setting Text or SelectedValue in code skips the validation that normally pushes a bound
        ' value into its record. Each binding of each control is written here instead. For
        ' example, Written(tbPicName) puts the typed contact name into the record before Save
        ' reads it.
        For Each loBinding As Binding In poControls.SelectMany(Function(c) c.DataBindings.Cast(Of Binding))
            loBinding.WriteValue()
        Next
    End Sub

    Private Shared Sub LostFocus(poControl As Control)
        ' Raises LostFocus directly, so the control's LostFocus handlers run without focus moving,
        ' as they would when the user tabs out.
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(poControl, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub BPM00100_lists_links_to_the_core_adds_and_deletes_properties()
        ' The grid first lists both seeded properties. With cbNew cleared, only TBM1 remains, and
        ' the detail fields show that row.
        Dim loForm = Open("BPM00100")
        Dim Ctl = Function(pcName As String) loForm.Controls.Find(pcName, True).Single()
        Dim loGv = CType(Ctl("gvBPM00100"), R_RadGridView)
        Assert.Equal({"TBM1", "TBM2"}, loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CPROPERTY_ID").Value)))
        CType(Ctl("cbNew"), R_RadCheckBox).Checked = False
        Assert.Equal({"TBM1"}, loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CPROPERTY_ID").Value)))
        Assert.Equal("Test Tower", Ctl("tbPropertyName").Text)
        ' The stored country id ID is shown by its name, Indonesia, not by its id.
        Assert.Equal("Indonesia", Ctl("tbCountry").Text)

        ' the link to the core system is checked through WS_BMSSoap before the save
        Dim lcCore As String = XDocument.Load(Path.Combine(HostFixture_Bin(), "WsBmsStandIn.exe.config")).Descendants("add").
            First(Function(x) CStr(x.Attribute("key")) = "WsBmsStandInAddress").Attribute("value").Value & "WS_BMS.asmx"
        ' The helper runs under mono from the fixture's bin folder, and lcCore is its address from
        ' its config file followed by WS_BMS.asmx. The Using disposes the process handle after the
        ' Finally kills the process.
        Using loCore = Process.Start(New ProcessStartInfo("mono", "WsBmsStandIn.exe") With {.WorkingDirectory = HostFixture_Bin(), .UseShellExecute = False, .RedirectStandardOutput = True})
            ' Blocks until the helper writes its first line, so the screen does not call it before
            ' it has started. If it never writes, the test waits here.
            loCore.StandardOutput.ReadLine()
            Try
                ' Edit takes exactly one lock row on BPM_PROPERTY; the save below must release it.
                Click(Ctl("R_Edit1"))
                Assert.Equal(1L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPM_PROPERTY'"))
                Dim loPv = CType(Ctl("pvProperty"), R_RadPageView)
                ' The link fields live on the Property URL page, so that page is brought to the
                ' front before they are filled.
                loPv.SelectedPage = CType(Ctl("pvPropertyURL"), Telerik.WinControls.UI.RadPageViewPage)
                CType(Ctl("cbLinkToBimasaktiCore"), R_RadCheckBox).Checked = True
                Ctl("txtPropertyInternalURL").Text = lcCore
                Ctl("txtPropertyInternalId").Text = "NOPE"
                ' Raising LostFocus checks the internal id against the core through lcCore. An
                ' unknown id raises a box, answered OK, whose text is checked next.
                WithDialogs(DialogResult.OK, Sub() LostFocus(Ctl("txtPropertyInternalId")))
                Assert.Contains("The internal company id is not found in Bimasakti core.", _Boxes.Last())
                Ctl("txtPropertyInternalId").Text = "CORE2"
                ' A known id passes the check, and the URL typed before is kept as it was.
                LostFocus(Ctl("txtPropertyInternalId"))
                Assert.Equal(lcCore, Ctl("txtPropertyInternalURL").Text)
                Click(Ctl("R_Save1"))
            Finally
                ' Killing the helper in Finally stops it from outliving a failed assertion.
                loCore.Kill()
            End Try
        End Using
        ' The flag is stored as 1, so CONCAT gives "1 CORE2". Both the flag and the id were saved.
        Assert.Equal("1 CORE2", Stored("SELECT CONCAT(LLINK_TO_BIMASAKTI_CORE, ' ', CINTERNAL_CO_ID) FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM1'"))
        Assert.Equal(lcCore, Stored("SELECT CINTERNAL_CO_ID_URL FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM1'"))
        ' The lock count is back to 0, so Save released the lock that Edit took.
        Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPM_PROPERTY'"))
        ' a profile's edit leaves the fields nobody changed as stored (TBM1's zip code NULL)
        CType(Ctl("pvProperty"), R_RadPageView).SelectedPage = CType(Ctl("pvPropertyProfile"), Telerik.WinControls.UI.RadPageViewPage)
        ' Only the contact name is edited. CONCAT_WS skips NULLs, so with CZIP_CODE still NULL the
        ' result is the name, a space and "-". An empty string there would give two spaces before
        ' "-".
        Click(Ctl("R_Edit1"))
        Ctl("tbPicName").Text = "Budi S"
        Written(Ctl("tbPicName"))
        Click(Ctl("R_Save1"))
        Assert.Equal("Budi S -", Stored("SELECT CONCAT_WS(' ', CCONTACT_NAME, CZIP_CODE, '-') FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM1'"))

        ' a new profile: a missing name gives the screen's message, then the property is added and deleted
        CType(Ctl("pvProperty"), R_RadPageView).SelectedPage = CType(Ctl("pvPropertyProfile"), Telerik.WinControls.UI.RadPageViewPage)
        ' The new record is filled without a name. Save is answered OK, and the screen's
        ' required-name message is the last box.
        Click(Ctl("R_Add1"))
        Ctl("tbPropertyId").Text = "TBM3"
        Ctl("tbPicName").Text = "Andi"
        Ctl("tbPicEmail").Text = "andi@localhost"
        CType(Ctl("cmbState"), R_RadDropDownList).SelectedValue = "JBR"
        CType(Ctl("cmbCity"), R_RadDropDownList).SelectedValue = "BGR"
        Written(Ctl("tbPropertyId"), Ctl("tbPicName"), Ctl("tbPicEmail"), Ctl("cmbState"), Ctl("cmbCity"))
        WithDialogs(DialogResult.OK, Sub() Click(Ctl("R_Save1")))
        Assert.Contains("Property name is required.", _Boxes.Last())
        Ctl("tbPropertyName").Text = "Test Plaza"
        Written(Ctl("tbPropertyName"))
        ' The same record saves once its name has been written to it.
        Click(Ctl("R_Save1"))
        ' The country was not typed; it is filled in from the chosen state, shown as Indonesia and
        ' stored as ID.
        Assert.Equal("Indonesia", Ctl("tbCountry").Text)
        Assert.Equal("Test Plaza BGR JBR ID", Stored("SELECT CONCAT(CPROPERTY_NAME, ' ', CCITY, ' ', CSTATE_ID, ' ', CCOUNTRY_ID) FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM3'"))
        ' the Property URL tab's boxes left empty are stored as NULL
        Assert.Equal("-", Stored("SELECT CONCAT_WS(',', CCOMPANY_URL, CINTERNAL_CO_ID, CINTERNAL_CO_ID_URL, CPROPERTY_LANGUAGE_ID, '-') FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM3'"))
        ' cbNew is ticked again so TBM3 is in the grid and can be made the current row.
        CType(Ctl("cbNew"), R_RadCheckBox).Checked = True
        loGv.CurrentRow = loGv.Rows.Cast(Of Object).Single(Function(r) CStr(r.Cells("_CPROPERTY_ID").Value) = "TBM3")
        ' Delete asks for confirmation, answered Yes here. The next check then finds no row, so
        ' Scalar returns Nothing.
        WithDialogs(DialogResult.Yes, Sub() Click(Ctl("R_Delete1")))
        Assert.Null(HostFixture.Scalar("SELECT CPROPERTY_NAME FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM3'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00100_adds_a_property_not_linked_to_the_core_with_no_internal_id_checked()
        ' The property is saved with the link box left unticked, so the internal id is never
        ' checked and no helper process is started.
        Dim loForm = Open("BPM00100")
        Dim Ctl = Function(pcName As String) loForm.Controls.Find(pcName, True).Single()
        Click(Ctl("R_Add1"))
        Ctl("tbPropertyId").Text = "TBM3"
        Ctl("tbPropertyName").Text = "Test Plaza"
        Ctl("tbPicName").Text = "Andi"
        Ctl("tbPicEmail").Text = "andi@localhost"
        CType(Ctl("cmbState"), R_RadDropDownList).SelectedValue = "JBR"
        CType(Ctl("cmbCity"), R_RadDropDownList).SelectedValue = "BGR"
        Written(Ctl("tbPropertyId"), Ctl("tbPropertyName"), Ctl("tbPicName"), Ctl("tbPicEmail"), Ctl("cmbState"), Ctl("cmbCity"))
        Click(Ctl("R_Save1"))
        Assert.Equal("Test Plaza", Stored("SELECT CPROPERTY_NAME FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM3'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00100_user_assignment_lists_adds_and_deletes_the_users_of_the_current_property()
        Dim loForm = Open("BPM00100")
        Dim lcUsers As String = Nothing
        Dim lcStored As String = Nothing
        ' The pop-up is given to the callback. Yes answers the confirmations its deletes ask for,
        ' and the callback cancels the pop-up when done.
        WithDialogs(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnUserAssignment", True).Single()),
                    Sub(poPopUp)
                        Dim loGv = CType(poPopUp.Controls.Find("gv", True).Single(), R_RadGridView)
                        ' Records the property name shown in the pop-up and its users before any
                        ' change; at this point only admin is listed.
                        lcUsers = poPopUp.Controls.Find("txtCompanyProp", True).Single().Text & ": " &
                            String.Join(",", loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CUSER_ID").Value)))
                        ' The grid's user list is read through a private field. Each item is
                        ' Object, so x.CCODE is late-bound at run time, and FindIndex gives -1
                        ' when no item has that code.
                        Dim loCombo = Field(Of BindingSource)(poPopUp, "bsUserCombo")
                        ' Adds a row the way the user does. The list item is chosen, the current
                        ' column moves to each cell before its value is set, and moving the
                        ' current row back to the first row commits the new row and stores it.
                        Dim AddUser = Sub(pdEnd As Date)
                                          Dim loRow = loGv.AddNewRow()
                                          loCombo.Position = loCombo.List.Cast(Of Object).ToList().FindIndex(Function(x) x.CCODE = "tbmuser")
                                          loGv.CurrentColumn = loGv.Columns("_CUSER_ID")
                                          loRow.Cells("_CUSER_ID").Value = "tbmuser"
                                          loGv.CurrentColumn = loGv.Columns("_LTIME_LIMITATION")
                                          loRow.Cells("_LTIME_LIMITATION").Value = True
                                          loRow.Cells("_DSTART_DATE").Value = New Date(2027, 1, 31)
                                          loRow.Cells("_DEND_DATE").Value = pdEnd
                                          loGv.CurrentRow = loGv.Rows(0)
                                      End Sub
                        ' Here the start is 2027-01-31 and the end 2027-12-31. The record stores
                        ' them as "1 20270131 20271231", which is read right after the add.
                        AddUser(New Date(2027, 12, 31))
                        ' the row current before each add keeps its user: the screen blanks the new row
                        lcUsers &= " " & String.Join(",", loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CUSER_ID").Value))) & " " & CStr(loGv.Rows(0).Cells("_cUser_Name").Value)
                        lcStored = Stored("SELECT CONCAT(LTIME_LIMITATION, ' ', CSTART_DATE, ' ', CEND_DATE) FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1' AND CUSER_ID = 'tbmuser'")
                        loGv.CurrentRow = loGv.Rows.Cast(Of Object).Single(Function(r) CStr(r.Cells("_CUSER_ID").Value) = "tbmuser")
                        ' The row is deleted, confirmed Yes, and the count of tbmuser rows read
                        ' afterwards is 0, completing "1 20270131 20271231 0".
                        loGv.DeleteCurrentRow()
                        lcStored &= " " & Stored("SELECT COUNT(*) FROM BPM_PROPERTY_USER WHERE CUSER_ID = 'tbmuser'")
                        ' an end before the start is refused
                        AddUser(New Date(2027, 1, 1))
                        ' The refused row is not stored, so tbmuser still has no row after the
                        ' pop-up closes.
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        ' The expected value is the property name, the first user list, the list after the add and
        ' the first row's user name, in that order.
        Assert.Equal("Test Tower: admin admin,tbmuser Administrator", lcUsers)
        Assert.Equal("1 20270131 20271231 0", lcStored)
        Assert.Contains("End date may not be before the start date.", _Boxes.Last())
        Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM BPM_PROPERTY_USER WHERE CUSER_ID = 'tbmuser'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00100_user_assignment_stores_users_picked_from_the_list_on_a_property_that_had_none()
        ' TBM1 starts with no users at all, not even admin, so the rows added below are the only
        ' ones.
        HostFixture.Execute("DELETE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1'")
        Dim loForm = Open("BPM00100")
        WithDialogs(DialogResult.OK, Sub() Click(loForm.Controls.Find("btnUserAssignment", True).Single()),
                    Sub(poPopUp)
                        Dim loGv = CType(poPopUp.Controls.Find("gv", True).Single(), R_RadGridView)
                        ' each user is picked from the column's list; a click on the first row stores the last
                        For Each lcUser In {"tbmuser", "tbmuser2"}
                            loGv.AddNewRow()
                            Choose(loGv, "_CUSER_ID", lcUser)
                        Next
                        ClickRow(loGv, 0, "_cUser_Name")
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        ' No box at all appeared, neither a refusal nor a confirmation.
        Assert.Empty(_Boxes)
        ' IFNULL turns the no-row case into an empty string, so a failure shows as a mismatch
        ' rather than Nothing.
        Assert.Equal("tbmuser,tbmuser2", Stored("SELECT IFNULL(GROUP_CONCAT(CUSER_ID ORDER BY CUSER_ID), '') FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00100_user_assignment_leaves_no_lock_after_an_edit_and_a_delete()
        ' TBM1 then has admin, tbmuser and tbmuser2. The test expects them in that order in the
        ' grid, with tbmuser as the second row and tbmuser2 as the third.
        HostFixture.Execute("INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE) VALUES ('TBM', 'TBM1', 'tbmuser', 0, '', ''), ('TBM', 'TBM1', 'tbmuser2', 0, '', '')")
        Dim loForm = Open("BPM00100")
        ' Counts locks on BPM_PROPERTY_USER. Each reading is added to lcLocks, giving "1 0 0": one
        ' lock during the edit, none after moving away saves it, and none after the delete.
        Dim Locks = Function() CStr(HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPM_PROPERTY_USER'"))
        Dim lcLocks As String = Nothing
        WithDialogs(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnUserAssignment", True).Single()),
                    Sub(poPopUp)
                        Dim loGv = CType(poPopUp.Controls.Find("gv", True).Single(), R_RadGridView)
                        ' tbmuser gets a time limit under a lock, saved on moving to the first row
                        ClickRow(loGv, 1, "_LTIME_LIMITATION")
                        loGv.Rows(1).Cells("_DSTART_DATE").Value = New Date(2027, 1, 31)
                        loGv.Rows(1).Cells("_DEND_DATE").Value = New Date(2027, 12, 31)
                        lcLocks = Locks()
                        loGv.CurrentRow = loGv.Rows(0)
                        lcLocks &= " " & Locks()
                        loGv.CurrentRow = loGv.Rows(2)
                        ' Deleting the third row removes tbmuser2 after a Yes confirmation,
                        ' leaving admin and tbmuser stored.
                        loGv.DeleteCurrentRow()
                        lcLocks &= " " & Locks()
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        Assert.Equal("1 20270131 20271231", Stored("SELECT CONCAT(LTIME_LIMITATION, ' ', CSTART_DATE, ' ', CEND_DATE) FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1' AND CUSER_ID = 'tbmuser'"))
        ' the user who saved is stored as the updater (the front hands it over in CLANG_ID)
        Assert.Equal("admin", Stored("SELECT CUPDATE_BY FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1' AND CUSER_ID = 'tbmuser'"))
        Assert.Equal("admin,tbmuser", Stored("SELECT GROUP_CONCAT(CUSER_ID ORDER BY CUSER_ID) FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1'"))
        Assert.Equal("1 0 0", lcLocks)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00100_user_assignment_shows_the_user_name_right_after_each_save()
        Dim loForm = Open("BPM00100")
        Dim lcNames As String = Nothing
        WithDialogs(DialogResult.OK, Sub() Click(loForm.Controls.Find("btnUserAssignment", True).Single()),
                    Sub(poPopUp)
                        Dim loGv = CType(poPopUp.Controls.Find("gv", True).Single(), R_RadGridView)
                        ' Looks up the user name shown in tbmuser's row. Single throws if the row
                        ' is missing or listed twice.
                        Dim Name = Function() CStr(loGv.Rows.Cast(Of Object).Single(Function(r) CStr(r.Cells("_CUSER_ID").Value) = "tbmuser").Cells("_cUser_Name").Value)
                        loGv.AddNewRow()
                        Choose(loGv, "_CUSER_ID", "tbmuser")
                        ClickRow(loGv, 0, "_cUser_Name")
                        ' The name is read right after the add is saved, and again after the edit
                        ' is saved. Both readings must show the stored user name, TBM User.
                        lcNames = Name()
                        ' an edit of the row saved
                        ClickRow(loGv, 1, "_LTIME_LIMITATION")
                        loGv.Rows(1).Cells("_DSTART_DATE").Value = New Date(2027, 1, 31)
                        loGv.Rows(1).Cells("_DEND_DATE").Value = New Date(2027, 12, 31)
                        ClickRow(loGv, 0, "_cUser_Name")
                        lcNames &= "," & Name()
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        Assert.Empty(_Boxes)
        Assert.Equal("1 20270131 20271231", Stored("SELECT CONCAT(LTIME_LIMITATION, ' ', CSTART_DATE, ' ', CEND_DATE) FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'TBM1' AND CUSER_ID = 'tbmuser'"))
        Assert.Equal("TBM User,TBM User", lcNames)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00300_edits_the_terms_of_a_transaction_code_under_a_lock()
        Dim loForm = Open("BPM00300")
        Dim Ctl = Function(pcName As String) loForm.Controls.Find(pcName, True).Single()
        Dim loGv = CType(Ctl("gvBPM00300"), R_RadGridView)
        ' The grid lists the two seeded transaction codes of TBM1 and shows only the code and name
        ' columns.
        Assert.Equal({"110010", "110020"}, loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CTRANSACTION_CODE").Value)))
        Assert.Equal({"_CTRANSACTION_CODE", "_CTRANSACTION_NAME"}, loGv.Columns.Select(Function(c) c.Name))
        Click(Ctl("R_Edit1"))
        ' Edit locks BPM_TERM_CONDITION once. The save writes the text for the current row, the
        ' first code 110010, and the count back at 0 shows the lock was released.
        Assert.Equal(1L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPM_TERM_CONDITION'"))
        Ctl("tbTermCondition").Text = "No work after 22:00."
        Written(Ctl("tbTermCondition"))
        Click(Ctl("R_Save1"))
        Assert.Equal("No work after 22:00.", Stored("SELECT CTERM_CONDITION FROM BPM_TERM_CONDITION WHERE CPROPERTY_ID = 'TBM1' AND CTRANSACTION_CODE = '110010'"))
        Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPM_TERM_CONDITION'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00100_inactivates_a_property_through_the_reason_and_approval_pop_ups()
        Dim loForm = Open("BPM00100")
        Dim lcProposed As String = Nothing
        ' Yes answers the confirmation. The callback is called once for each pop-up: first the
        ' reason pop-up, then the approval one.
        WithDialogs(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnInactive", True).Single()),
                    Sub(poPopUp)
                        Dim Ctl = Function(pcName As String) poPopUp.Controls.Find(pcName, True).Single()
                        If poPopUp.Name = "BPM00100Reason" Then
                            ' Pressing OK with an empty reason raises the required-reason box,
                            ' _Boxes(0). A later tick answers it, and then the reason is typed and
                            ' OK pressed again.
                            ClickOK(poPopUp)
                            Ctl("txtReason").Text = "Renovation"
                        Else
                            ' The approver proposed by the screen is kept for checking. An unknown
                            ' name is refused with a box, _Boxes(1), and then admin is entered.
                            lcProposed = Ctl("txtApprover").Text
                            Ctl("txtApprover").Text = "nobody"
                            ClickOK(poPopUp)
                            Ctl("txtApprover").Text = "admin"
                        End If
                        ClickOK(poPopUp)
                    End Sub)
        Assert.Contains("Reason is required.", _Boxes(0))
        Assert.Equal("admin", lcProposed)
        Assert.Contains("is not a user of company", _Boxes(1))
        ' The property's status moved from the seeded 08 to 09. The approval log holds the
        ' approver and TBM1 joined to the reason with "|".
        Assert.Equal("09", Stored("SELECT CPROPERTY_STATUS FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TBM1'"))
        Assert.Equal("admin TBM1|Renovation", Stored("SELECT CONCAT(CAPPROVAL_USER_ID, ' ', CREFERENCE_INFO) FROM GST_ACTIVITY_APPROVAL_LOG WHERE CREFERENCE_NO = 'TBM1'"))
        ' the log is the company's (GSI01100 reads it by company)
        Assert.Equal("TBM", Stored("SELECT CCOMPANY_ID FROM GST_ACTIVITY_APPROVAL_LOG WHERE CREFERENCE_NO = 'TBM1'"))
        ' with no approval rules at all, Activate asks for the reason all the same
        HostFixture.Execute("DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'TBM' AND CAPPROVAL_CODE = 'BP00300'")
        ' Clearing _Boxes makes the empty check below cover only what Activate raises.
        _Boxes.Clear()
        Dim lcPopUp As String = Nothing
        ' The reason pop-up is only recorded and cancelled, so nothing is saved.
        WithDialogs(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnActive", True).Single()),
                    Sub(poPopUp)
                        lcPopUp = poPopUp.Name
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        Assert.Empty(_Boxes)
        Assert.Equal("BPM00100Reason", lcPopUp)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00200_lists_the_tenants_of_a_property_with_their_units_and_documents()
        ' BPM00200 is browse-only (its designer hides the record, upload and view buttons): the rows come from the core system
        HostFixture.Execute("INSERT INTO BPM_TENANT (CPROPERTY_ID, CTENANT_ID, CTENANT_NAME, CEMAIL_ADDRESS) VALUES ('TBM1', 'TBMT1', 'Tenant One', 'one@localhost');" &
                            "INSERT INTO BPM_TENANT_PROPERTY (CPROPERTY_ID, CTENANT_ID, CSEQ_NO, CBUILDING_NAME, CUNIT_ID) VALUES ('TBM1', 'TBMT1', 1, 'A', 'U1'), ('TBM1', 'TBMT1', 2, 'A', 'U2');" &
                            "INSERT INTO BPM_TENANT_DOCUMENT (CPROPERTY_ID, CTENANT_ID, CDOCUMENT_TYPE, OFILE_NAME) VALUES ('TBM1', 'TBMT1', 'KTP', 0x010203)")
        ' The tenant rows are inserted before the program opens. The property list then starts on
        ' TBM1, and Refresh loads that property's tenant list.
        Dim loForm = Open("BPM00200")
        Dim Ctl = Function(pcName As String) loForm.Controls.Find(pcName, True).Single()
        Assert.Equal("TBM1", CStr(CType(Ctl("cmbProperty"), R_RadDropDownList).SelectedValue))
        Click(Ctl("btnRefresh"))
        Dim loList = CType(Ctl("gvTenantList"), R_RadGridView)
        Assert.Equal({"TBMT1"}, loList.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CTENANT_ID").Value)))
        ' its details page, then its documents page
        Dim loPages = CType(Ctl("pvTenantProfile"), R_RadPageView)
        loPages.SelectedPage = CType(Ctl("pvTenantDetails"), Telerik.WinControls.UI.RadPageViewPage)
        ' The details page shows the selected tenant's name and both of its units.
        Assert.Equal("Tenant One", Ctl("txtTenantName2").Text)
        Assert.Equal({"U1", "U2"}, CType(Ctl("gvTenantDetails"), R_RadGridView).Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CUNIT_ID").Value)))
        loPages.SelectedPage = CType(Ctl("pvTenantDocument"), Telerik.WinControls.UI.RadPageViewPage)
        Dim loDocs = CType(Ctl("gvTenantDoc"), R_RadGridView)
        ' The documents page lists the one seeded document by its type.
        Assert.Equal({"KTP"}, loDocs.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CDOCUMENT_TYPE").Value)))
        ' the list shows the designer's columns only, and the document's bytes, being no image, as no image
        Assert.DoesNotContain("ExtensionData", loDocs.Columns.Select(Function(c) c.Name))
        ' Drawing the grid into a bitmap makes its cells paint, including the column holding the
        ' document bytes. The empty box check below then covers that painting too.
        Using loShown As New Drawing.Bitmap(loDocs.Width, loDocs.Height)
            loDocs.GridControl.DrawToBitmap(loShown, New Drawing.Rectangle(Drawing.Point.Empty, loShown.Size))
        End Using
        Assert.Empty(_Boxes)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00500_edits_an_approval_option_in_its_grid_and_BPM00110_lists_its_approvers()
        Dim loForm = Open("BPM00500")
        Dim loGv = CType(loForm.Controls.Find("gvBPM00500", True).Single(), R_RadGridView)
        ' Rows are listed in code order, so BP00100 is the first row and the one edited.
        Assert.Equal({"BP00100", "BP00300"}, loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CAPPROVAL_CODE").Value)))
        loGv.CurrentRow = loGv.Rows(0)
        loGv.CurrentColumn = loGv.Columns("_CAPPROVAL_OPTION")
        ' Starting the cell edit takes exactly one lock on GSM_ACTIVITY_APPROVAL.
        loGv.BeginEdit()
        Assert.Equal(1L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSM_ACTIVITY_APPROVAL'"))
        ' the type is chosen by its name in the cell's list; the cell keeps its code
        Choose(loGv, "_CAPPROVAL_OPTION", "All Approvers")
        ' Moving to the second row saves the first. The stored option goes from the seeded 0 to 2,
        ' and the lock count returns to 0.
        loGv.CurrentRow = loGv.Rows(1)
        Assert.Empty(_Boxes)
        Assert.Equal("2", Stored("SELECT IAPPROVAL_OPTION FROM GSM_ACTIVITY_APPROVAL WHERE CCOMPANY_ID = 'TBM' AND CAPPROVAL_CODE = 'BP00100'"))
        ' the saved record the server returns keeps the choice in its cell
        Assert.Equal("All Approvers", loGv.GridControl.Rows(0).Cells("_CAPPROVAL_OPTION").FormattedValue)
        Assert.Equal("One Approver", loGv.GridControl.Rows(1).Cells("_CAPPROVAL_OPTION").FormattedValue)
        Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSM_ACTIVITY_APPROVAL'"))

        ' the approvers of BP00300 in BPM00110's grid: one already there is refused
        Dim lcListed As String = Nothing
        ' The pop-up opens for the current row, which is BP00300 after the move above, and it
        ' lists only admin.
        WithDialogs(DialogResult.OK, Sub() Click(loForm.Controls.Find("btnDetailUser", True).Single()),
                    Sub(poPopUp)
                        Dim loUsers = CType(poPopUp.Controls.Find("gvBPM00110", True).Single(), R_RadGridView)
                        lcListed = poPopUp.Controls.Find("tbApprovalCd", True).Single().Text & ": " &
                            String.Join(",", loUsers.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CAPPROVAL_USER").Value)))
                        Dim loRow = loUsers.AddNewRow()
                        loUsers.CurrentColumn = loUsers.Columns("_CAPPROVAL_USER")
                        ' Entering admin again and moving to the first row is refused with a box,
                        ' and the stored count stays at 1.
                        loRow.Cells("_CAPPROVAL_USER").Value = "admin"
                        loUsers.CurrentRow = loUsers.Rows(0)
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        Assert.Equal("BP00300: admin", lcListed)
        Assert.Contains("This user is already an approver of the code.", _Boxes.Last())
        Assert.Equal(1L, HostFixture.Scalar("SELECT COUNT(*) FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'TBM' AND CAPPROVAL_CODE = 'BP00300'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00110_adds_an_approver_of_the_code()
        Dim loForm = Open("BPM00500")
        Dim loGv = CType(loForm.Controls.Find("gvBPM00500", True).Single(), R_RadGridView)
        ' The second row makes BP00300 the code the approver pop-up works on.
        loGv.CurrentRow = loGv.Rows(1)
        Dim lcListed As String = Nothing
        WithDialogs(DialogResult.OK, Sub() Click(loForm.Controls.Find("btnDetailUser", True).Single()),
                    Sub(poPopUp)
                        Dim loUsers = CType(poPopUp.Controls.Find("gvBPM00110", True).Single(), R_RadGridView)
                        Dim loCombo = Field(Of BindingSource)(poPopUp, "bsCmbUser")
                        Dim loRow = loUsers.AddNewRow()
                        loCombo.Position = loCombo.List.Cast(Of Object).ToList().FindIndex(Function(x) x.CCODE = "tbmuser")
                        loUsers.CurrentColumn = loUsers.Columns("_CAPPROVAL_USER")
                        loRow.Cells("_CAPPROVAL_USER").Value = "tbmuser"
                        ' Moving back to the first row saves the new approver. The grid then shows
                        ' each approver with its user name.
                        loUsers.CurrentRow = loUsers.Rows(0)
                        lcListed = String.Join(",", loUsers.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CAPPROVAL_USER").Value) & " " & CStr(r.Cells("_CUSER_NAME").Value)))
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        Assert.Empty(_Boxes)
        Assert.Equal("admin Administrator,tbmuser TBM User", lcListed)
        ' The new row records the logged-on user, admin, as its creator.
        Assert.Equal("admin tbmuser", Stored("SELECT GROUP_CONCAT(CONCAT(CCREATE_BY, ' ', CAPPROVAL_USER)) FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'TBM' AND CAPPROVAL_CODE = 'BP00300' AND CAPPROVAL_USER <> 'admin'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00110_deletes_no_approver_and_asks_nothing_on_the_Delete_key()
        Dim loForm = Open("BPM00500")
        Dim loGv = CType(loForm.Controls.Find("gvBPM00500", True).Single(), R_RadGridView)
        loGv.CurrentRow = loGv.Rows(1)
        Dim lcListed As String = Nothing
        ' Yes would answer any confirmation, yet no box is expected at all.
        WithDialogs(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnDetailUser", True).Single()),
                    Sub(poPopUp)
                        ' the screen deletes no approver: the row clicked and the Delete key pressed stays
                        Dim loUsers = CType(poPopUp.Controls.Find("gvBPM00110", True).Single(), R_RadGridView)
                        ClickRow(loUsers, 0, "_CAPPROVAL_USER")
                        Press(loUsers, Keys.Delete)
                        lcListed = String.Join(",", loUsers.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CAPPROVAL_USER").Value)))
                        poPopUp.DialogResult = DialogResult.Cancel
                    End Sub)
        ' Neither a box nor a delete happened: admin is still listed and stored.
        Assert.Empty(_Boxes)
        Assert.Equal("admin", lcListed)
        Assert.Equal("admin", Stored("SELECT GROUP_CONCAT(CAPPROVAL_USER) FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'TBM' AND CAPPROVAL_CODE = 'BP00300'"))
        loForm.Close()
    End Sub

    <Fact>
    Public Sub BPM00111_assigns_the_ticked_users_as_approvers_in_one_batch()
        ' No row is chosen, so the pop-ups work on the first code, BP00100.
        Dim loForm = Open("BPM00500")
        Dim lcCandidates As String = Nothing
        Dim lcListed As String = Nothing
        WithDialogs(DialogResult.OK, Sub() Click(loForm.Controls.Find("btnDetailUser", True).Single()),
                    Sub(poPopUp)
                        ' The same callback serves both pop-ups. The BPM00110 pop-up is handled
                        ' first; its multiple-assignment button opens BPM00111 modally, and the
                        ' callback then runs again for BPM00111 while that click is still waiting.
                        If poPopUp.Name = "BPM00111" Then
                            Dim loGv = CType(poPopUp.Controls.Find("gvBPM00111", True).Single(), R_RadGridView)
                            ' The candidates are the company's users who are not yet approvers:
                            ' tbmuser and tbmuser2, sorted.
                            lcCandidates = String.Join(",", loGv.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("CAPPROVAL_USER").Value)).OrderBy(Function(x) x))
                            ' each user is ticked by a click on its box, moving from row to row
                            For lnRow As Integer = 0 To loGv.Rows.Count - 1
                                ClickRow(loGv, lnRow, "LSELECTED")
                            Next
                            ' Both rows must read as ticked in the grid beneath before the batch
                            ' is processed.
                            Assert.Equal({True, True}, loGv.GridControl.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells("LSELECTED").FormattedValue)))
                            Click(poPopUp.Controls.Find("btnProcess", True).Single())
                            Dim ldUntil As Date = Date.Now.AddSeconds(30)
                            ' The batch finishes on its own schedule, so messages are pumped every
                            ' 100 ms until the completion box is recorded. The loop gives up after
                            ' 30 seconds and leaves the failure to the assertions.
                            Do While Not _Boxes.Contains("Process complete.") AndAlso Date.Now < ldUntil
                                Application.DoEvents()
                                Threading.Thread.Sleep(100)
                            Loop
                        Else
                            ' BPM00111 refreshes this list when it closes
                            Click(poPopUp.Controls.Find("btnMultipleAssignment", True).Single())
                            ' The list is read after the click returns, when BPM00111 has closed.
                            ' It must then hold the new approvers.
                            lcListed = String.Join(",", CType(poPopUp.Controls.Find("gvBPM00110", True).Single(), R_RadGridView).Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("_CAPPROVAL_USER").Value)).OrderBy(Function(x) x))
                            poPopUp.DialogResult = DialogResult.Cancel
                        End If
                    End Sub)
        ' Exactly one box appeared in the whole run: the completion message.
        Assert.Equal({"Process complete."}, _Boxes)
        Assert.Equal("tbmuser,tbmuser2", lcCandidates)
        Assert.Equal("admin,tbmuser,tbmuser2", lcListed)
        Assert.Equal("admin,tbmuser,tbmuser2", Stored("SELECT GROUP_CONCAT(CAPPROVAL_USER ORDER BY CAPPROVAL_USER) FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'TBM' AND CAPPROVAL_CODE = 'BP00100'"))
        loForm.Close()
    End Sub

    ''' <summary>
    ''' Returns the folder of the assembly holding HostFixture, where the helper executable and its
    ''' config file are looked up.
    ''' </summary>
    Private Shared Function HostFixture_Bin() As String
        Return Path.GetDirectoryName(GetType(HostFixture).Assembly.Location)
    End Function
End Class
