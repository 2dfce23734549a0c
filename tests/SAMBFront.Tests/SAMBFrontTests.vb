Imports System.IO
Imports System.Reflection
Imports R_Client
Imports R_Common
Imports R_FrontEnd
Imports Xunit

''' <summary>
''' HostFixture (the host started) and the company SBF of these tests: its own licence row, admin
''' with the SAM-B programs on its ADMIN menu; the rows the tests add are removed again.
''' </summary>
Public Class SambFrontFixture
    Inherits HostFixture
    Implements IDisposable

    ''' <summary>
    ''' Company id used by Logon and by the fixture's rows. The SQL strings here spell 'SBF' out
    ''' themselves, so changing this value means changing them too.
    ''' </summary>
    Public Const COMPANY As String = "SBF"

    ''' <summary>
    ''' The base constructor starts the host before anything else here runs. The client start and
    ''' the database rows both come after it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' Cleanup runs before the inserts so that rows left by an earlier run that ended before
        ' Dispose do not stay next to the new ones.
        Cleanup()
        ' Adds the company and two users (admin and tstlock) on the ADMIN menu, plus a
        ' concurrent-user licence row. It also grants the five programs these tests open, each
        ' with A,U,D button access. Open looks a program up by its text in the main form's list,
        ' so any program a test opens must be granted here.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('SBF', 'SAM-B test', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('SBF', 'admin', 'ADMIN'), ('SBF', 'tstlock', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('SBF', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('SBF', 'ADMIN', 'SAM00100', 'A,U,D')," &
                "('SBF', 'ADMIN', 'SAM00200', 'A,U,D'), ('SBF', 'ADMIN', 'SAM02200', 'A,U,D'), ('SBF', 'ADMIN', 'SAM01500', 'A,U,D'), ('SBF', 'ADMIN', 'SAM01600', 'A,U,D')")
    End Sub

    ''' <summary>
    ''' Removes everything the tests can add. Rows keyed by SBF go by company. Currencies and lines
    ''' of business have no company key, so they go by the X prefix of their code, which means a new
    ''' test code must start with X to be removed. Every LOB lock and every GST_SPLIT_UPLOAD row
    ''' goes. USD's name, which the upload test may overwrite, is set back.
    ''' </summary>
    Public Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'SBF'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'SBF';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'SBF'; DELETE FROM SAM_MENU_PROGRAM WHERE CCOMPANY_ID = 'SBF';" &
                "DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'SBF'; DELETE FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF';" &
                "DELETE FROM GST_UPLOAD_PROCESS_STATUS WHERE CCOMPANY_ID = 'SBF';" &
                "DELETE FROM SAM_CURRENCY WHERE CCURRENCY_CODE LIKE 'X%'; DELETE FROM GSM_RATETYPE WHERE CCOMPANY_ID = 'SBF';" &
                "DELETE FROM SAM_LOB WHERE CLOB_CODE LIKE 'X%'; DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAM_LOB';" &
                "DELETE FROM GST_SPLIT_UPLOAD; UPDATE SAM_CURRENCY SET CCURRENCY_NAME = 'US Dollar' WHERE CCURRENCY_CODE = 'USD'")
    End Sub

    ''' <summary>
    ''' Shadows the base Dispose, and the IDisposable mapping points here, so disposal through the
    ''' interface reaches this method. The rows are deleted while the host is still up, and only
    ''' then is the base disposed.
    ''' </summary>
    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
        MyBase.Dispose()
    End Sub
End Class

''' <summary>
''' xUnit creates one SambFrontFixture for every class in this collection, before the first test,
''' and disposes it after the last. Tests in one collection run one at a time, which these tests
''' rely on because they share database rows and open forms.
''' </summary>
<CollectionDefinition("SAMBFront")>
Public Class SambFrontCollection
    Implements ICollectionFixture(Of SambFrontFixture)
End Class

''' <summary>
''' The class takes no fixture in its constructor; it uses the fixture only for the host and rows it
''' sets up. xUnit builds a new instance for each test, so instance state starts fresh every time.
''' </summary>
<Collection("SAMBFront")>
Public Class SAMBFrontTests
    ''' <summary>
    ''' Texts of the message boxes answered by WithBoxes during the current test, in the order they
    ''' were answered. Asserts read it by index or by Last.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>Answers each message box with peAnswer while poAction runs, keeping their texts; pcTyped is first typed into the first box.</summary>
    Private Sub WithBoxes(peAnswer As DialogResult, poAction As Action, Optional pcTyped As Char = Nothing)
        ' A Windows Forms timer ticks on the UI thread whenever messages are pumped. A modal box
        ' runs its own message loop, so the tick fires while poAction is still blocked inside that
        ' box.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' Framework message boxes are recognised by their type
                                         ' name. ToList copies the matches first, because
                                         ' answering a box closes it and changes
                                         ' Application.OpenForms.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             ' On the first tick that finds a box, a given
                                             ' character is typed into it instead of answering,
                                             ' then cleared. The box is answered on a later tick
                                             ' only if it is still open. When the letter itself
                                             ' closes the box, its text is never recorded. Nothing
                                             ' as a Char is Chr(0), so the test means "a character
                                             ' was given".
                                             If pcTyped <> Nothing Then TypeChar(pcTyped) : pcTyped = Nothing : Exit For
                                             ' The text comes from the private field msgbox_text
                                             ' by reflection. If that field is renamed, GetField
                                             ' returns Nothing and the tick throws.
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             ' Setting DialogResult on a modal form closes it, and
                                             ' ShowDialog returns that value, which lets poAction
                                             ' go on.
                                             loBox.DialogResult = peAnswer
                                         Next
                                     End Sub
            ' The timer must start before poAction because poAction blocks. Leaving the Using
            ' block disposes it, so a box that appears after poAction returns is not answered.
            loTimer.Start()
            poAction()
        End Using
    End Sub

    ''' <summary>Logs admin on to SBF and opens the program from the client's program list.</summary>
    Private Shared Function Open(loMain As MainForm, pcProgram As String) As R_FormBase
        ' Only shows the main form; Logon must already have run. DoEvents lets the load and
        ' pending messages finish before the list is read.
        loMain.Show()
        Application.DoEvents()
        ' First throws if the logged-on user's list has no item with that text.
        Dim loItem = loMain.lvProgram.Items.Cast(Of ListViewItem).First(Function(x) x.Text = pcProgram)
        ' The item's Tag carries the program's DTO; R_OpenProgram returns the form it opened.
        Dim loForm = loMain.R_OpenProgram(CType(loItem.Tag, AccessButtonBack.ProgramDTO))
        Application.DoEvents()
        Return loForm
    End Function

    ''' <summary>Clicks a pop-up button and runs poAction on the dialog it opens, inside the dialog's own loop.</summary>
    Private Shared Sub InPopUp(Of T As Form)(poButton As IButtonControl, poAction As Action(Of T))
        ' Set before poAction runs, so a tick that comes during poAction's own DoEvents loops or
        ' nested dialogs cannot start poAction a second time.
        Dim llDone As Boolean
        ' An exception thrown inside a Tick handler would not reach the caller. It is captured
        ' here and rethrown after the dialog has closed, keeping its original stack trace.
        Dim loError As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using loTimer As New Timer With {.Interval = 100}
            AddHandler loTimer.Tick, Sub()
                                         ' The dialog is found by its type. Ticks before it opens,
                                         ' or after the work is done, do nothing.
                                         Dim loForm = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                         If llDone OrElse loForm Is Nothing Then Exit Sub
                                         llDone = True
                                         Try
                                             poAction(loForm)
                                         Catch ex As Exception
                                             loError = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                         Finally
                                             ' Closing the dialog ends its modal loop, so the
                                             ' PerformClick below returns. This is skipped when
                                             ' poAction already closed it, for example through a
                                             ' Cancel button.
                                             If Not loForm.IsDisposed AndAlso loForm.Visible Then loForm.Close()
                                         End Try
                                     End Sub
            loTimer.Start()
            ' Blocks for as long as the dialog it opens stays modal; the tick does the work inside
            ' that time.
            poButton.PerformClick()
        End Using
        ' Rethrows only when poAction failed.
        loError?.Throw()
    End Sub

    ''' <summary>
    ''' Searches every descendant control, not only the direct children, and takes the first match;
    ''' index 0 throws when none exists. Going through CObj allows the cast to interfaces such as
    ''' IButtonControl.
    ''' </summary>
    Private Shared Function Find(Of T)(poForm As Control, pcName As String) As T
        Return CType(CObj(poForm.Controls.Find(pcName, True)(0)), T)
    End Function

    ''' <summary>
    ''' Reads a public or private instance property. Only properties are looked up, so the name must
    ''' be a property rather than a field.
    ''' </summary>
    Private Shared Function Member(poForm As Object, pcName As String) As Object
        Return poForm.GetType().GetProperty(pcName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(poForm)
    End Function

    ''' <summary>
    ''' Reads one cell per row, in the grid's row order, through late binding. An empty cell gives
    ''' Nothing.
    ''' </summary>
    Private Shared Function Column(poGrid As R_RadGridView, pcName As String) As List(Of String)
        Return poGrid.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells(pcName).Value)).ToList()
    End Function

    ''' <summary>
    ''' Pumps messages every 20 ms until the condition holds or 60 seconds pass. It returns quietly
    ''' on timeout, and the asserts that follow report the failure.
    ''' </summary>
    Private Shared Sub Until(poDone As Func(Of Boolean))
        Dim ldEnd = Now.AddSeconds(60)
        Do Until poDone() OrElse Now > ldEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Calls a method by name, private event handlers included. An overloaded name makes GetMethod
    ''' throw, and exceptions from the method arrive wrapped in TargetInvocationException.
    ''' </summary>
    Private Shared Function Invoke(poForm As Object, pcMethod As String, ParamArray poArgs() As Object) As Object
        Return poForm.GetType().GetMethod(pcMethod, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(poForm, poArgs)
    End Function

    ''' <summary>
    ''' Every test logs on as admin to the fixture's company before opening a form.
    ''' </summary>
    Private Shared Sub Logon()
        Login.R_Logon(SambFrontFixture.COMPANY, "admin", "admin123")
    End Sub

    <Fact>
    Public Sub SAM00100_lists_adds_edits_and_deletes_currencies_and_refuses_a_used_one()
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM00100")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvCurr")
            ' IDR exists before any row is added, because it belongs to the seed data.
            Assert.Contains("IDR", Column(loGv, "_CCURRENCY_CODE"))

            ' AddNewRow appends at the end, so the new row is the last one.
            loGv.AddNewRow()
            Dim lnNew = loGv.Rows.Count - 1
            loGv.Rows(lnNew).Cells("_CCURRENCY_CODE").Value = "XB2"
            loGv.Rows(lnNew).Cells("_CCURRENCY_NAME").Value = "Second"
            ' Moving the current row away from the new row ends it and saves it. The database
            ' check on the next line shows the save is done by the time this returns.
            loGv.CurrentRow = loGv.Rows(0)
            Assert.Equal("Second", HostFixture.Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'XB2'"))

            Dim lnRow = Column(loGv, "_CCURRENCY_CODE").IndexOf("XB2")
            loGv.CurrentRow = loGv.Rows(lnRow)
            loGv.CurrentColumn = loGv.Columns("_CCURRENCY_NAME")
            ' A BeginEdit and EndEdit pair on the name cell comes before the value is set. The
            ' value is then saved when the current row moves to row 0.
            loGv.BeginEdit()
            loGv.EndEdit()
            loGv.Rows(lnRow).Cells("_CCURRENCY_NAME").Value = "Renamed"
            loGv.CurrentRow = loGv.Rows(0)
            Assert.Equal("Renamed", HostFixture.Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'XB2'"))

            loGv.CurrentRow = loGv.Rows(Column(loGv, "_CCURRENCY_CODE").IndexOf("XB2"))
            ' The delete asks for confirmation, and Yes lets it go through.
            WithBoxes(DialogResult.Yes, Sub() loGv.DeleteCurrentRow())
            Assert.Null(HostFixture.Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'XB2'"))

            ' IDR is the local currency of RCD: checkDel refuses its delete
            loGv.CurrentRow = loGv.Rows(Column(loGv, "_CCURRENCY_CODE").IndexOf("IDR"))
            ' Yes is given again here, but the delete check refuses it with its own message, which
            ' becomes the last box recorded.
            WithBoxes(DialogResult.Yes, Sub() loGv.DeleteCurrentRow())
            Assert.NotNull(HostFixture.Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'IDR'"))
            Assert.Contains("Currency is being used by some company!", _Boxes.Last())

            ' an empty code gives the screen's own message, and nothing is saved
            WithBoxes(DialogResult.OK, Sub()
                                           loGv.AddNewRow()
                                           loGv.Rows(loGv.Rows.Count - 1).Cells("_CCURRENCY_NAME").Value = "Nameless"
                                           loGv.CurrentRow = loGv.Rows(0)
                                       End Sub)
            Assert.Contains("Currency code is required.", _Boxes.Last())
            ' COUNT comes back from Scalar as a Long, hence 0L.
            Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_CURRENCY WHERE CCURRENCY_NAME = 'Nameless'"))
            ' Closing is wrapped so any box shown while closing is answered.
            WithBoxes(DialogResult.OK, Sub() loForm.Close())
        End Using
    End Sub

    <Fact>
    Public Sub SAM00120_docked_in_SAM00100_adds_lists_and_deletes_rate_types()
        Logon()
        Using loMain As New MainForm
            Dim loCurr = Open(loMain, "SAM00100")
            ' The rate-type screen is a control docked in the first dock collection of the
            ' currency form; Single throws unless there is exactly one.
            Dim loForm = loCurr.R_DockCollection(0).Controls.OfType(Of SAM00100Front.SAM00120)().Single()
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvCurr")
            ' Cleanup leaves the company with no rate types, so the list starts empty.
            Assert.Empty(Column(loGv, "_cRateTypeCode"))

            For Each lcCode In {"XR1", "XR2"}
                loGv.AddNewRow()
                loGv.Rows(loGv.Rows.Count - 1).Cells("_cRateTypeCode").Value = lcCode
                loGv.Rows(loGv.Rows.Count - 1).Cells("_cRateTypeDesc").Value = "Rate " & lcCode
                ' Each code is saved by moving back to row 0 before the next one is added.
                loGv.CurrentRow = loGv.Rows(0)
            Next
            ' Relisting from the service makes the asserted order the listed order, not the order
            ' the rows were added.
            loGv.R_RefreshGrid(Nothing)
            Assert.Equal({"XR1", "XR2"}, Column(loGv, "_cRateTypeCode"))

            ' After the relist, row 1 is XR2.
            loGv.CurrentRow = loGv.Rows(1)
            WithBoxes(DialogResult.Yes, Sub() loGv.DeleteCurrentRow())
            ' GROUP_CONCAT over the company's rows gives "XR1" only when XR2 was deleted and XR1
            ' kept.
            Assert.Equal("XR1", HostFixture.Scalar("SELECT GROUP_CONCAT(CRATETYPE_CODE) FROM GSM_RATETYPE WHERE CCOMPANY_ID = 'SBF'"))

            ' a duplicate code is refused by the back class
            WithBoxes(DialogResult.OK, Sub()
                                           loGv.AddNewRow()
                                           loGv.Rows(loGv.Rows.Count - 1).Cells("_cRateTypeCode").Value = "XR1"
                                           loGv.Rows(loGv.Rows.Count - 1).Cells("_cRateTypeDesc").Value = "Again"
                                           loGv.CurrentRow = loGv.Rows(0)
                                       End Sub)
            Assert.Contains("The code already exists.", _Boxes.Last())
            ' Still one row: the refused duplicate was not stored.
            Assert.Equal(1L, HostFixture.Scalar("SELECT COUNT(*) FROM GSM_RATETYPE WHERE CCOMPANY_ID = 'SBF'"))
            WithBoxes(DialogResult.OK, Sub() loCurr.Close())
        End Using
    End Sub

    <Fact>
    Public Sub SAM00110_loads_the_sheet_flags_existing_codes_and_uploads_the_new_rows()
        Logon()
        Using loMain As New MainForm
            Dim loCurr = Open(loMain, "SAM00100")
            Dim loLoaded As String() = Nothing
            ' InPopUp runs inside WithBoxes, so boxes shown by the upload dialog are answered OK
            ' and recorded. The dialog's work itself runs on a timer tick inside the dialog's
            ' loop.
            WithBoxes(DialogResult.OK, Sub() InPopUp(Of SAM00100Front.SAM00110)(Find(Of IButtonControl)(loCurr, "btnLoad"), Sub(loForm)
                ' Currency.xls is read from the test assembly's folder.
                Find(Of Control)(loForm, "txtPath").Text = Path.Combine(Path.GetDirectoryName(GetType(SAMBFrontTests).Assembly.Location), "Currency.xls")
                Find(Of IButtonControl)(loForm, "btnLoad").PerformClick()
                ' Each loaded row becomes "code flag". The expected result, {"XA1 False", "USD
                ' True"}, shows the flag set for the code that already exists.
                loLoaded = Find(Of R_RadGridView)(loForm, "gvCurr").Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("CCURRENCY_CODE").Value & " " & r.Cells("LFLAG").Value)).ToArray()
                Find(Of IButtonControl)(loForm, "btnProcess").PerformClick()
                ' Processing finishes later, so this waits for its first box.
                Until(Function() _Boxes.Count > 0)
                ' all rows again, the second one's name emptied: the back refuses that row, and the error the screen
                ' throws for it on completion shows in the framework's error box
                Find(Of IButtonControl)(loForm, "btnLoad").PerformClick()
                Find(Of CheckBox)(loForm, "cbOverwrite").Checked = True
                ' Row 1 is USD, as the load order shows. With its name empty, the overwrite cannot
                ' rename it, and USD keeps "US Dollar".
                Find(Of R_RadGridView)(loForm, "gvCurr").Rows(1).Cells("CCURRENCY_NAME").Value = ""
                Find(Of IButtonControl)(loForm, "btnProcess").PerformClick()
                ' Waits for the second box: the row error, prefixed with its row number 2.
                Until(Function() _Boxes.Count > 1)
                ' no file chosen: the code's own message
                Find(Of Control)(loForm, "txtPath").Text = ""
                Find(Of IButtonControl)(loForm, "btnLoad").PerformClick()
                ' Cancel closes the dialog itself, so InPopUp's Finally does not close it again.
                Find(Of IButtonControl)(loForm, "btnCancel").PerformClick()
            End Sub))
            Assert.Equal({"XA1 False", "USD True"}, loLoaded)
            Assert.Equal("Process Complete", _Boxes(0))
            Assert.Equal("2 - Currency code and name are required", _Boxes(1))
            Assert.Equal("Test Currency", HostFixture.Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'XA1'"))
            Assert.Equal("US Dollar", HostFixture.Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'USD'"))
            Assert.Contains("PS001 - Required value is empty", _Boxes.Last())
            ' After the upload the currency list is listed again and shows XA1.
            Assert.Contains("XA1", Column(Find(Of R_RadGridView)(loCurr, "gvCurr"), "_CCURRENCY_CODE"))
            loCurr.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM00200_lists_adds_edits_with_a_lock_and_deletes_lines_of_business()
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM00200")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvLOB")
            ' RES comes from the seed data.
            Assert.Contains("RES", Column(loGv, "_CLOB_CODE"))

            loGv.AddNewRow()
            loGv.Rows(loGv.Rows.Count - 1).Cells("_CLOB_CODE").Value = "XL2"
            loGv.Rows(loGv.Rows.Count - 1).Cells("_CLOB_NAME").Value = "Second"
            loGv.CurrentRow = loGv.Rows(0)
            Assert.Equal("Second", HostFixture.Scalar("SELECT CLOB_NAME FROM SAM_LOB WHERE CLOB_CODE = 'XL2'"))

            Dim lnRow = Column(loGv, "_CLOB_CODE").IndexOf("XL2")
            loGv.CurrentRow = loGv.Rows(lnRow)
            loGv.CurrentColumn = loGv.Columns("_CLOB_NAME")
            loGv.BeginEdit()
            ' Starting an edit takes one lock row keyed by table name and code. Once the save is
            ' done no lock is left, as the check below shows.
            Assert.Equal(1L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAM_LOB' AND CKEY_VALUE = 'XL2'"))
            loGv.EndEdit()
            loGv.Rows(lnRow).Cells("_CLOB_NAME").Value = "Renamed"
            loGv.CurrentRow = loGv.Rows(0)
            Assert.Equal("Renamed", HostFixture.Scalar("SELECT CLOB_NAME FROM SAM_LOB WHERE CLOB_CODE = 'XL2'"))
            Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAM_LOB'"))

            ' the Delete key deletes the row clicked, again and again: the grid keeps the keys after each confirmation
            ClickRow(loGv, Column(loGv, "_CLOB_CODE").IndexOf("XL2"), "_CLOB_NAME")
            WithBoxes(DialogResult.Yes, Sub() Press(loGv, Keys.Delete))
            Assert.Null(HostFixture.Scalar("SELECT CLOB_NAME FROM SAM_LOB WHERE CLOB_CODE = 'XL2'"))
            ' After the confirmation box the keyboard focus is back in the grid.
            Assert.True(loGv.GridControl.Focused)

            ' RES is the line of business of RCD: the delete is refused
            ClickRow(loGv, Column(loGv, "_CLOB_CODE").IndexOf("RES"), "_CLOB_NAME")
            WithBoxes(DialogResult.Yes, Sub() Press(loGv, Keys.Delete))
            Assert.NotNull(HostFixture.Scalar("SELECT CLOB_NAME FROM SAM_LOB WHERE CLOB_CODE = 'RES'"))
            Assert.True(loGv.GridControl.Focused)
            ' A refused delete leaves no lock behind.
            Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAM_LOB'"))

            WithBoxes(DialogResult.OK, Sub()
                                           loGv.AddNewRow()
                                           ' A code of one space gets the required-code message,
                                           ' so a blank code is handled like an empty one.
                                           loGv.Rows(loGv.Rows.Count - 1).Cells("_CLOB_CODE").Value = " "
                                           loGv.Rows(loGv.Rows.Count - 1).Cells("_CLOB_NAME").Value = "Nameless"
                                           loGv.CurrentRow = loGv.Rows(0)
                                       End Sub)
            Assert.Contains("LOB code is required.", _Boxes.Last())
            WithBoxes(DialogResult.OK, Sub() loForm.Close())
        End Using
    End Sub

    <Fact>
    Public Sub SAM00200_keeps_the_keyboard_in_the_grid_after_another_users_lock_refused_an_edit()
        ' Another user's lock on RES is stored before logon. The INSERT has no column list and
        ' depends on the table's column order. The Finally clears every LOB lock even when an
        ' assert fails.
        HostFixture.Execute("INSERT INTO SAM_USER_LOCKING VALUES ('SBF', 'tstlock', 'SAM00200', 'SAM_LOB', 'RES')")
        Logon()
        Try
            Using loMain As New MainForm
                Dim loForm = Open(loMain, "SAM00200")
                Dim loGv = Find(Of R_RadGridView)(loForm, "gvLOB")
                Dim lnRes = Column(loGv, "_CLOB_CODE").IndexOf("RES")
                ClickRow(loGv, lnRes, "_CLOB_NAME")
                ' F2 asks to edit the locked row. Exactly one box comes up, its text starting with
                ' R_LOCK, and OK closes it.
                WithBoxes(DialogResult.OK, Sub() Key(Keys.F2))
                Assert.StartsWith("R_LOCK", _Boxes.Single())
                ' the user goes on with the keys at once: up to the row above
                Key(Keys.Up)
                ' The current row is one above RES, which means the Up key reached the grid.
                Assert.Equal(lnRes - 1, loGv.CurrentRow.Index)
                loForm.Close()
            End Using
        Finally
            HostFixture.Execute("DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAM_LOB'")
        End Try
    End Sub

    <Fact>
    Public Sub SAM00200_takes_a_letter_that_names_no_button_of_its_delete_question_for_nothing()
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM00200")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvLOB")
            ClickRow(loGv, Column(loGv, "_CLOB_CODE").IndexOf("RES"), "_CLOB_NAME")
            ' i typed while the question is up, then No
            WithBoxes(DialogResult.No, Sub() Press(loGv, Keys.Delete), "i"c)
            ' "i" names no button, so the box stayed open until it was answered No on a later
            ' tick. Only the question's text was recorded, and RES is still listed.
            Assert.Equal({"Are you sure you want to delete this record?"}, _Boxes)
            Assert.Contains("RES", Column(loGv, "_CLOB_CODE"))
            loForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM00200_answers_its_delete_question_with_n_and_opens_no_edit_when_the_key_comes_up()
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM00200")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvLOB")
            ClickRow(loGv, Column(loGv, "_CLOB_CODE").IndexOf("RES"), "_CLOB_NAME")
            ' n answers No (no box is left for WithBoxes to answer); the key comes up after the box has closed, in the grid
            WithBoxes(DialogResult.Yes, Sub() Press(loGv, Keys.Delete), "n"c)
            ' The typed "n" answers No by itself, so no text is recorded. The key-up is sent after
            ' the box is gone; no edit may start and no lock may be taken because of it.
            Release(Keys.N)
            Assert.Empty(_Boxes)
            Assert.False(loGv.IsInEditMode)
            Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAM_LOB'"))
            loForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM00210_reads_its_template_and_uploads_the_new_lines_of_business()
        ' the template is the sheet LOB with the upload's header row
        Dim lcTemplate = Path.Combine(Path.GetTempPath(), "samb_template.xls")
        ' The resource class is not public, hence NonPublic with Static. Its bytes are written to
        ' a temporary file so they can be read like an uploaded sheet.
        File.WriteAllBytes(lcTemplate, CType(GetType(SAM00200Front.SAM00210).Assembly.GetType("SAM00200Front.My.Resources.Resources").
                                      GetProperty("Template_LOB", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Byte()))
        Dim loSet As New DataSet
        loSet.Tables.Add(New DataTable("LOB"))
        loSet.Tables(0).Columns.Add("CLOB_CODE")
        ' The sheet is read into a table named LOB with a CLOB_CODE column. Zero rows means it
        ' holds the header row only.
        Assert.Equal(0, R_Excel.R_ReadFromExcel(lcTemplate, loSet, Nothing, "", True).Tables(0).Rows.Count)

        Logon()
        Using loMain As New MainForm
            Dim loLob = Open(loMain, "SAM00200")
            Dim loLoaded As List(Of String) = Nothing
            ' the batch's end reaches the screen on the form's thread, which then lists again
            Dim lnListedOn As Integer
            ' Records the thread that lists the grid. It is compared below with the test's thread,
            ' which is the form's thread.
            AddHandler Find(Of R_RadGridView)(loLob, "gvLOB").R_ServiceGetListRecord, Sub() lnListedOn = Threading.Thread.CurrentThread.ManagedThreadId
            WithBoxes(DialogResult.OK, Sub()
                                           InPopUp(Of SAM00200Front.SAM00210)(Find(Of IButtonControl)(loLob, "btnLoad"), Sub(loForm)
                                               Find(Of Control)(loForm, "txtPath").Text = Path.Combine(Path.GetDirectoryName(GetType(SAMBFrontTests).Assembly.Location), "LOB.xls")
                                               Find(Of IButtonControl)(loForm, "btnLoad").PerformClick()
                                               loLoaded = Column(Find(Of R_RadGridView)(loForm, "gvLOB"), "CLOB_CODE")
                                               ' each value shows under its own column's header
                                               Dim loShown = Find(Of R_RadGridView)(loForm, "gvLOB").GridControl.Rows(0)
                                               ' FormattedValue is what the grid shows, so each
                                               ' value must sit under its own column's header.
                                               Assert.Equal({"XL1", "Test LOB"}, {loShown.Cells("CLOB_CODE").FormattedValue, loShown.Cells("CLOB_NAME").FormattedValue})
                                               ' Starts the batch. The dialog is then closed by
                                               ' InPopUp, and the batch ends after that.
                                               Find(Of IButtonControl)(loForm, "btnSaveBatch").PerformClick()
                                           End Sub)
                                           ' the batch ends after the dialog closed: its message, and the list again
                                           Until(Function() _Boxes.Count > 0 AndAlso Column(Find(Of R_RadGridView)(loLob, "gvLOB"), "_CLOB_CODE").Contains("XL1"))
                                       End Sub)
            ' Rows keep the sheet's order: XL1, then RES.
            Assert.Equal({"XL1", "RES"}, loLoaded)
            Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, lnListedOn)
            ' XL1 is stored with its sheet name, and RES keeps its name.
            Assert.Equal({"Test LOB", "Residential"}, {"XL1", "RES"}.Select(Function(x) HostFixture.Scalar("SELECT CLOB_NAME FROM SAM_LOB WHERE CLOB_CODE = '" & x & "'")))
            ' The batch's end shows exactly one box.
            Assert.Single(_Boxes)
            loLob.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM02200_uploads_previews_renames_and_deletes_a_template()
        ' The content of one of RCD's stored templates is reused as the uploaded document. The SBF
        ' templates are deleted so the list starts empty.
        Dim loDocx = CType(HostFixture.Scalar("SELECT OTEMPLATE_DATA FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'RCD'"), Byte())
        HostFixture.Execute("DELETE FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF'")
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM02200")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvTemplate")
            Assert.Empty(Column(loGv, "_CTEMPLATE_ID"))

            For Each lcId In {"T1", "T2"}
                ' The DTO is built by hand, with the date as text in year-month-day order.
                Dim loNew As New SAM02200Front.SAM01400ServiceRef.SAM02200DTO With {._CCOMPANY_ID = "SBF", ._CPROGRAM_ID = "SAM00100", ._CTEMPLATE_ID = lcId,
                    ._CTEMPLATE_NAME = "Letter " & lcId, ._CUSER_ID = "admin", ._DDATE = Now.ToString("yyyy-MM-dd HH:mm:ss"), ._OTEMPLATE_DATA = loDocx}
                ' The dialog's after-open handler is called directly with OK and the DTO, as if
                ' the upload dialog had returned them.
                WithBoxes(DialogResult.OK, Sub() Invoke(loForm, "btnUpload_R_After_Open_Form", DialogResult.OK, loNew))
                Assert.Equal("The template has been uploaded.", _Boxes.Last())
            Next
            Assert.Equal({"T1", "T2"}, Column(loGv, "_CTEMPLATE_ID"))
            ' The stored bytes equal the uploaded ones.
            Assert.Equal(loDocx, HostFixture.Scalar("SELECT OTEMPLATE_DATA FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF' AND CTEMPLATE_ID = 'T2'"))

            loGv.CurrentRow = loGv.Rows(0)
            Application.DoEvents()
            ' Selecting the row shows the template's text; DoEvents lets that preview load.
            Assert.Contains("Dear customer", Find(Of Control)(loForm, "richText").Text)

            loGv.CurrentColumn = loGv.Columns("_CTEMPLATE_NAME")
            loGv.BeginEdit()
            loGv.EndEdit()
            loGv.Rows(0).Cells("_CTEMPLATE_NAME").Value = "Renamed"
            ' Moving to row 1 saves the rename of row 0 (T1). It also makes T2 the current row,
            ' which is what the Delete button removes below.
            loGv.CurrentRow = loGv.Rows(1)
            Assert.Equal("Renamed", HostFixture.Scalar("SELECT CTEMPLATE_NAME FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF' AND CTEMPLATE_ID = 'T1'"))

            WithBoxes(DialogResult.OK, Sub() Find(Of IButtonControl)(loForm, "btnDelete").PerformClick())
            Assert.Equal("The template has been deleted.", _Boxes.Last())
            Assert.Equal({"T1"}, Column(loGv, "_CTEMPLATE_ID"))
            ' Only T1 is left both in the grid and in the table.
            Assert.Equal("T1", HostFixture.Scalar("SELECT GROUP_CONCAT(CTEMPLATE_ID) FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF'"))
            loForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM02200_keeps_a_template_whose_delete_was_cancelled_and_drops_the_one_deleted()
        ' Two copies of RCD's template are stored under T1 and T2. The cross join with a two-row
        ' derived table gives one pair for each template RCD has.
        HostFixture.Execute("DELETE FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF';" &
                            "INSERT INTO SAM_MAIL_MERGE_TEMPLATE (CCOMPANY_ID, CPROGRAM_ID, CTEMPLATE_ID, CTEMPLATE_NAME, OTEMPLATE_DATA) " &
                            "SELECT 'SBF', 'SAM00100', T.ID, T.ID, OTEMPLATE_DATA FROM SAM_MAIL_MERGE_TEMPLATE, (SELECT 'T1' AS ID UNION SELECT 'T2') T WHERE CCOMPANY_ID = 'RCD'")
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM02200")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvTemplate")
            ' the screen asks its own question on the Delete key: Cancel keeps the template, OK deletes it
            ClickRow(loGv, 0)
            WithBoxes(DialogResult.Cancel, Sub() Press(loGv, Keys.Delete))
            Assert.Equal({"T1", "T2"}, Column(loGv, "_CTEMPLATE_ID"))
            ' After Cancel, both rows are still there and T1 stays current, so the next Delete
            ' acts on T1 again.
            Assert.Equal("T1", CStr(loGv.CurrentRow.Cells("_CTEMPLATE_ID").Value))
            WithBoxes(DialogResult.OK, Sub() Press(loGv, Keys.Delete))
            ' OK deletes T1 and leaves T2.
            Assert.Equal({"T2"}, Column(loGv, "_CTEMPLATE_ID"))
            Assert.Equal("T2", HostFixture.Scalar("SELECT GROUP_CONCAT(CTEMPLATE_ID) FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF'"))
            Assert.Equal("Delete Successfuly!", _Boxes.Last())
            loForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM02200_takes_a_letter_that_names_no_button_of_its_delete_question_for_nothing()
        HostFixture.Execute("DELETE FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'SBF';" &
                            "INSERT INTO SAM_MAIL_MERGE_TEMPLATE (CCOMPANY_ID, CPROGRAM_ID, CTEMPLATE_ID, CTEMPLATE_NAME, OTEMPLATE_DATA) " &
                            "SELECT 'SBF', 'SAM00100', 'T1', 'T1', OTEMPLATE_DATA FROM SAM_MAIL_MERGE_TEMPLATE WHERE CCOMPANY_ID = 'RCD'")
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM02200")
            ' the Delete button's own question (Visual Basic's MsgBox): i typed while it is up, then Cancel
            WithBoxes(DialogResult.Cancel, Sub() Find(Of IButtonControl)(loForm, "btnDelete").PerformClick(), "i"c)
            ' The question names the template's program, SAM00100.
            Assert.Equal({"Are you sure delete SAM00100 template?"}, _Boxes)
            Assert.Equal({"T1"}, Column(Find(Of R_RadGridView)(loForm, "gvTemplate"), "_CTEMPLATE_ID"))
            loForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UploadForm_looks_up_a_program_and_refuses_a_missing_one()
        Logon()
        ' The upload form is shown alone, with no main form.
        Dim loForm As New SAM02200Front.UploadForm
        loForm.Show()
        Application.DoEvents()
        Dim loLookup As New SAM02200Front.LookupForm
        loLookup.Show()
        Application.DoEvents()
        ' The lookup form's program list is read from its binding source once the form is shown.
        Dim loPrograms = CType(Member(loLookup, "bsProgram").DataSource, List(Of SAM02200Common.ProgramDTO))
        Assert.Contains(loPrograms, Function(x) x.CPROGRAM_ID = "SAM02200")
        ' The lookup's return handler is called directly with the chosen program, and it fills in
        ' the program id.
        Invoke(loForm, "btnLookup_R_Return_LookUp", loPrograms.First(Function(x) x.CPROGRAM_ID = "SAM02200"))
        Assert.Equal("SAM02200", Find(Of Control)(loForm, "txtProgramID").Text)

        Find(Of Control)(loForm, "txtProgramID").Text = ""
        Dim llCancel As Boolean
        ' With the program id emptied, the validation handler puts up its own message.
        WithBoxes(DialogResult.OK, Sub() Invoke(loForm, "btnRtnPopup_R_ValidationPopUpResult", llCancel, DialogResult.OK))
        Assert.Contains("Program is required.", _Boxes.Last())
        loLookup.Close()
        loForm.Close()
    End Sub

    <Fact>
    Public Sub SAM01500_lists_the_companys_sessions_and_ends_one()
        Logon()
        ' A second session, for tstlock, is stored after logon.
        HostFixture.Execute("INSERT INTO SAT_LOCKING (CCOMPANY_ID, CUSER_ID, DLOGIN_DATE, DLAST_ACTIVITY_DATE, CCOMPUTER_ID) VALUES ('SBF', 'tstlock', NOW(), NOW(), 'PC2')")
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM01500")
            Dim loGv = Find(Of R_RadGridView)(loForm, "gvLocking")
            Assert.Equal({"Lockout test"}, Column(loGv, "_CUSER_NAME").Where(Function(x) x = "Lockout test"))
            ' Two rows: the stored session and one other. After the end task only one is left.
            Assert.Equal(2, loGv.Rows.Count)

            loGv.CurrentRow = loGv.Rows(Column(loGv, "_CUSER_NAME").IndexOf("Lockout test"))
            WithBoxes(DialogResult.OK, Sub() Find(Of IButtonControl)(loForm, "btnEnd").PerformClick())
            ' Joining all the recorded texts asserts that this was the only box shown.
            Assert.Equal("End Task Succesfully!", String.Join("|", _Boxes))
            Assert.Equal(0L, HostFixture.Scalar("SELECT COUNT(*) FROM SAT_LOCKING WHERE CCOMPANY_ID = 'SBF' AND CUSER_ID = 'tstlock'"))
            Assert.Equal(1, loGv.Rows.Count)
            loForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SAM01600_refuses_a_missing_company_and_an_unknown_one()
        Logon()
        Using loMain As New MainForm
            Dim loForm = Open(loMain, "SAM01600")
            ' choosing an instance opens the database group; listing SQL Server's databases needs SQL Server
            Find(Of Control)(loForm, "grpBoxDatabase").Enabled = True
            Dim loButton = Find(Of IButtonControl)(loForm, "btnValidation")
            WithBoxes(DialogResult.OK, Sub() loButton.PerformClick())
            Assert.Contains("Company ID is required.", _Boxes.Last())

            Find(Of Control)(loForm, "txtCompId").Text = "SBF"
            WithBoxes(DialogResult.OK, Sub() loButton.PerformClick())
            Assert.Contains("Company name is required.", _Boxes.Last())

            ' One database entry is given as the choice. The check then gets past the database
            ' part and reports that the company id with this name was not found.
            CType(Member(loForm, "bsCmbDatabaseName"), BindingSource).DataSource = (New List(Of SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO) From {New SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO With {._DatabaseName = "BIMASAKTI"}})
            Find(Of Control)(loForm, "txtCompName").Text = "Not its name"
            WithBoxes(DialogResult.OK, Sub() loButton.PerformClick())
            Assert.Contains("company was not found", _Boxes.Last())
            loForm.Close()
        End Using
    End Sub
End Class
