Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports AccessButtonBack
Imports ClientHelper
Imports R_Client
Imports R_Common
Imports R_FrontEnd
Imports Xunit

''' <summary>
''' xUnit creates one ClientFixture for every class in the "Client" collection, before that
''' collection's first test, and disposes it after the last test. All these tests therefore share
''' the seeded CLT, CLN and CLM rows and the one host process, and the tests in the collection run
''' one after another rather than in parallel.
''' </summary>
<CollectionDefinition("Client")>
Public Class ClientCollection
    Implements ICollectionFixture(Of ClientFixture)
End Class

''' <summary>
''' Several tests change shared rows: they rename CLT1, add and remove platform types, and touch
''' admin's failed-login count. Each test therefore leaves those rows as the others expect. The
''' delete test assumes only CLT1 exists at its start, and the list test assumes its two menu
''' programs.
''' </summary>
<Collection("Client")>
Public Class ClientTests
    ''' <summary>
    ''' Holds the text of every message box that WithBoxes answered. xUnit builds a new ClientTests
    ''' instance for each test, so the list starts empty in each one; some tests also clear it
    ''' between steps.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>Answers each message box with peAnswer while poAction runs, keeping their texts.</summary>
    Private Sub WithBoxes(peAnswer As DialogResult, poAction As Action)
        ' A Windows Forms timer ticks on the UI thread only while messages are pumped. Its ticks
        ' therefore run inside a modal message box's own loop, or during Application.DoEvents, and
        ' that is how a box shown by poAction gets answered. Disposing the timer at the end of
        ' Using stops it once poAction returns.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' ToList takes a snapshot before any box is answered,
                                         ' because setting DialogResult on a modal form closes it
                                         ' and would change Application.OpenForms during the loop.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             ' The box text is read from the non-public
                                             ' msgbox_text field by reflection, so tests can
                                             ' assert on exactly what the box displayed.
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             loBox.DialogResult = peAnswer
                                         Next
                                     End Sub
            loTimer.Start()
            ' poAction runs synchronously on this thread; the timer can fire only where poAction
            ' shows a modal box or calls DoEvents.
            poAction()
        End Using
    End Sub

    ''' <summary>The program of the list with that id.</summary>
    Private Shared Function Listed(poMain As MainForm, pcProgramId As String) As ProgramDTO
        ' Single throws if no item, or more than one item, carries that id. This means a test
        ' fails at once if the program list lacks the program.
        Return CType(poMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = pcProgramId).Tag, ProgramDTO)
    End Function

    ''' <summary>
    ''' Refusal passes only if R_Logon throws R_Exception. It joins every error description with
    ''' "|", so a logon refused for several reasons, such as the all-blank case below, compares as
    ''' one string in the order the errors were raised.
    ''' </summary>
    Private Shared Function Refusal(pcCompanyId As String, pcUserId As String, pcPassword As String) As String
        Dim loEx = Assert.Throws(Of R_Exception)(Sub() Login.R_Logon(pcCompanyId, pcUserId, pcPassword))
        Return String.Join("|", loEx.ErrorList.Select(Function(x) x.ErrDescp))
    End Function

    ''' <summary>
    ''' A successful logon fills the client's global state: the access token, the company and user
    ''' ids, the company name and the licence fields. The program list later drawn from the server
    ''' depends on that state.
    ''' </summary>
    <Fact>
    Public Sub Login_keeps_the_token_fills_the_session_and_lists_the_programs()
        Login.R_Logon(ClientFixture.COMPANY, "admin", "admin123")
        Assert.NotEmpty(R_Context._AccessToken)
        ' The three values are joined into one string, so a single failure shows all of them.
        Assert.Equal("CLT admin CLT", R_GlobalVar.CompId & " " & R_GlobalVar.UserId & " " & U_GlobalVar.CompanyName)
        ' the company's licence, for the seat checks
        Assert.Equal("CONCURRENT USER 5", R_GlobalVar.LicenseMode & " " & R_GlobalVar.LicenseNumber)

        ' The main form is shown under WithBoxes so that any box raised while it loads is answered
        ' instead of blocking. The test then asserts that no box appeared at all.
        Using loMain As New MainForm
            WithBoxes(DialogResult.OK, Sub()
                                           loMain.Show()
                                           Application.DoEvents()
                                       End Sub)
            Assert.Empty(_Boxes)
            ' The list holds exactly the two programs the fixture put on CLT's ADMIN menu,
            ' GST01100 before SAM02700. The second column is the program name.
            Assert.Equal({"GST01100 GST01100", "SAM02700 Platform Type"}, loMain.lvProgram.Items.Cast(Of ListViewItem).Select(Function(x) x.Text & " " & x.SubItems(1).Text))
        End Using

        ' GST01100's re-check of a password
        Assert.True(New U_GlobalVar().Get_LoginValidation(R_GlobalVar.SecurityParameter, ClientFixture.COMPANY, "admin", "admin123"))
        ' The same call returns False for a wrong password rather than throwing, unlike R_Logon.
        Assert.False(New U_GlobalVar().Get_LoginValidation(R_GlobalVar.SecurityParameter, ClientFixture.COMPANY, "admin", "wrong"))
    End Sub

    <Fact>
    Public Sub Login_refusals_give_the_codes_messages()
        ' A wrong password gives the general "not valid" message, which does not tell whether the
        ' user id or the password was wrong.
        Assert.Equal("User id or password is not valid.", Refusal(ClientFixture.COMPANY, "admin", "wrong"))
        ' After a refused logon the client's access token is the empty string.
        Assert.Equal("", R_Context._AccessToken)
        ' An unknown user gets a message that names both the user and the company.
        Assert.Equal("User nobody is not registered for company CLT", Refusal(ClientFixture.COMPANY, "nobody", "x"))
        ' The user id here is a single space and is still reported as required, so whitespace-only
        ' input counts as empty. All three missing fields are reported together.
        Assert.Equal("Company is required.|User Id is required.|Password is required.", Refusal("", " ", ""))
        ' Resets admin's failure count and time after the wrong-password attempt above, so later
        ' logons of admin in this shared collection start from zero failures.
        ClientFixture.Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL WHERE CUSER_ID = 'admin'")
    End Sub

    ''' <summary>Shows the program list and opens SAM02700 from it as Open does.</summary>
    Private Shared Function OpenSAM02700(poMain As MainForm) As R_FormBase
        ' The form must be shown, and its messages pumped, before the program list has items for
        ' Listed to find.
        poMain.Show()
        Application.DoEvents()
        ' R_OpenProgram receives the ProgramDTO stored in the list item's Tag. The DoEvents that
        ' follows lets the opened screen finish loading its grid before the caller reads it.
        Dim loForm = poMain.R_OpenProgram(Listed(poMain, "SAM02700"))
        Application.DoEvents()
        Return loForm
    End Function

    <Fact>
    Public Sub SAM02700_from_the_program_list_lists_adds_edits_and_deletes_platform_types()
        ' Stored returns the stored name, creator and updater joined by spaces. ExecuteScalar
        ' returns Nothing when no row matches, so Assert.Null on it means the row is gone.
        Dim Stored = Function(pcCode As String) ClientFixture.Scalar("SELECT CONCAT(CPLATFORM_TYPE_NAME, ' ', CCREATE_BY, ' ', CUPDATE_BY) FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE = '" & pcCode & "'")
        ' Yes answers the delete confirmation. Any other box would also get Yes, which is why the
        ' test checks the box texts.
        WithBoxes(DialogResult.Yes, Sub()
            Login.R_Logon(ClientFixture.COMPANY, "admin", "admin123")
            Using loMain As New MainForm
                Dim loForm = OpenSAM02700(loMain)
                Dim loGv = CType(loForm.Controls("gvPlatformType"), R_RadGridView)
                ' Opening a screen makes it the client's running program.
                Assert.Equal("SAM02700", R_GlobalVar.PrgId)
                ' At the start only the fixture's CLT1 exists.
                Assert.Equal({"CLT1 First"}, loGv.Rows.Cast(Of Object).Select(Function(r) r.Cells("_CPLATFORM_TYPE").Value & " " & r.Cells("_CPLATFORM_TYPE_NAME").Value))

                ' The new row lands at index 1. Moving the current row back to row 0 commits it,
                ' and the save happens at that moment, as the next assertions show. The stored
                ' creator and updater are both the logged-on user.
                loGv.AddNewRow()
                loGv.Rows(1).Cells("_CPLATFORM_TYPE").Value = "CLT2"
                loGv.Rows(1).Cells("_CPLATFORM_TYPE_NAME").Value = "Second"
                loGv.CurrentRow = loGv.Rows(0)
                Assert.Empty(_Boxes)
                Assert.Equal("Second admin admin", Stored("CLT2"))

                ' Entering edit mode on CLT1's name takes a lock: one SAM_USER_LOCKING row keyed
                ' by table name and the record's code.
                loGv.CurrentColumn = loGv.Columns("_CPLATFORM_TYPE_NAME")
                loGv.BeginEdit()
                Assert.Equal(1L, ClientFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAB_PLATFORM_TYPE' AND CKEY_VALUE = 'CLT1'"))
                ' After the edit ends, the changed value is saved when the current row moves away.
                ' The save also releases the lock, so the table has no lock rows left.
                loGv.EndEdit()
                loGv.Rows(0).Cells("_CPLATFORM_TYPE_NAME").Value = "Renamed"
                loGv.CurrentRow = loGv.Rows(1)
                Assert.Equal("Renamed admin admin", Stored("CLT1"))
                Assert.Equal(0L, ClientFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAB_PLATFORM_TYPE'"))

                Assert.Empty(_Boxes)
                ' The current row is CLT2 at this point, because the step before moved there.
                ' DeleteCurrentRow returns True once the confirmation box is answered Yes, and
                ' that box is the only one raised.
                Assert.True(loGv.DeleteCurrentRow())
                Assert.Null(Stored("CLT2"))
                Assert.Equal({"Are you sure you want to delete this record?"}, _Boxes)

                ' an empty code is refused by the screen's validation, and nothing is saved
                loGv.AddNewRow()
                ' A code of two spaces is treated as empty by the screen's validation.
                loGv.Rows(1).Cells("_CPLATFORM_TYPE").Value = "  "
                loGv.Rows(1).Cells("_CPLATFORM_TYPE_NAME").Value = "Nameless"
                ' Leaving the row triggers the validation. The count of 1 means only CLT1 remains:
                ' CLT2 was deleted and the nameless row was never saved.
                loGv.CurrentRow = loGv.Rows(0)
                Application.DoEvents()
                Assert.Equal(1L, ClientFixture.Scalar("SELECT COUNT(*) FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE_NAME = 'Nameless' OR CPLATFORM_TYPE LIKE 'CLT%'"))
                Assert.Contains("Platform type is required.", _Boxes.Last())
                loForm.Close()
            End Using
        End Sub)
    End Sub

    ''' <summary>A key pressed on the control as Windows Forms hands it on: as a command key first, then to KeyDown.</summary>
    Private Shared Sub Press(poControl As Control, peKey As Keys)
        ' ProcessCmdKey and OnKeyDown are protected members of Control, so they are reached by
        ' reflection with NonPublic and Instance. A default Message is passed along with the key.
        Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' If ProcessCmdKey returns True the key counts as handled and KeyDown is not raised, which
        ' matches the order Windows Forms uses.
        If Not CBool(GetType(Control).GetMethod("ProcessCmdKey", leFlags).Invoke(poControl, {New Message(), peKey})) Then
            GetType(Control).GetMethod("OnKeyDown", leFlags).Invoke(poControl, {New KeyEventArgs(peKey)})
        End If
    End Sub

    <Fact>
    Public Sub SAM02700_keeps_a_refused_new_row_until_Escape_drops_it_and_Escape_ends_an_edit_and_its_lock()
        ' Locks counts the lock rows held on SAB_PLATFORM_TYPE records, for checking that an edit
        ' takes one lock and releases it.
        Dim Locks = Function() ClientFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAB_PLATFORM_TYPE'")
        WithBoxes(DialogResult.OK, Sub()
            Login.R_Logon(ClientFixture.COMPANY, "admin", "admin123")
            Using loMain As New MainForm
                Dim loForm = OpenSAM02700(loMain)
                Dim loGv = CType(loForm.Controls("gvPlatformType"), R_RadGridView)
                ' This local Listed hides the shared Listed function inside this test. It joins
                ' each grid row's code and name, so the whole grid can be compared with a
                ' snapshot.
                Dim Listed = Function() String.Join(",", loGv.Rows.Select(Function(r) r.Cells("_CPLATFORM_TYPE").Value & " " & r.Cells("_CPLATFORM_TYPE_NAME").Value))
                Dim lcListed As String = Listed()

                ' the code left untouched: the screen's own message; the row stays, unsaved, and no other is added
                Dim loRow = loGv.AddNewRow()
                loRow.Cells("_CPLATFORM_TYPE_NAME").Value = "Nameless"
                loGv.CurrentRow = loGv.Rows(0)
                Assert.Contains("Platform type is required.", _Boxes.Single())
                ' While the refused row is pending, a second AddNewRow returns Nothing and raises
                ' a second box instead of adding another row.
                Assert.Null(loGv.AddNewRow())
                Assert.Equal(2, _Boxes.Count)
                Assert.Equal(loRow.Index, loGv.CurrentRow.Index)
                Assert.Equal(R_eGridMode.Add, loGv.R_GridMode)
                ' Escape on the grid itself drops the pending new row. The grid then matches the
                ' snapshot and returns to Normal mode.
                Press(loGv.GridControl, Keys.Escape)
                Assert.Equal(lcListed, Listed())
                Assert.Equal(R_eGridMode.Normal, loGv.R_GridMode)

                ' Escape in the cell's editor ends the edit: its typing is dropped and its lock released
                loGv.CurrentRow = loGv.Rows(0)
                loGv.CurrentColumn = loGv.Columns("_CPLATFORM_TYPE_NAME")
                loGv.BeginEdit()
                Assert.Equal(1L, Locks())
                loGv.GridControl.EditingControl.Text = "Typed"
                Press(loGv.GridControl.EditingControl, Keys.Escape)
                Assert.Equal(0L, Locks())
                Assert.Equal(R_eGridMode.Normal, loGv.R_GridMode)
                Assert.Equal(lcListed, Listed())
                loForm.Close()
            End Using
        End Sub)
        ' Checked after the form is closed: neither the refused row nor the cancelled text ever
        ' reached the database.
        Assert.Equal(0L, ClientFixture.Scalar("SELECT COUNT(*) FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE_NAME = 'Nameless' OR CPLATFORM_TYPE_NAME = 'Typed'"))
    End Sub

    <Fact>
    Public Sub SAM02700_Down_or_Up_after_a_delete_goes_to_the_row_below_or_above_the_one_shown()
        ' Four more rows give the grid five rows, CLT1 to CLT5. The assertions rely on the grid
        ' listing them in code order.
        ClientFixture.Execute("INSERT INTO SAB_PLATFORM_TYPE VALUES ('CLT2', 'Second', 'admin', NOW(), 'admin', NOW()), ('CLT3', 'Third', 'admin', NOW(), 'admin', NOW())," &
                              " ('CLT4', 'Fourth', 'admin', NOW(), 'admin', NOW()), ('CLT5', 'Fifth', 'admin', NOW(), 'admin', NOW())")
        ' The Finally block removes the extra rows even when an assertion fails, so later tests in
        ' the collection again see only CLT1.
        Try
            WithBoxes(DialogResult.Yes, Sub()
                Login.R_Logon(ClientFixture.COMPANY, "admin", "admin123")
                Using loMain As New MainForm
                    Dim loForm = OpenSAM02700(loMain)
                    Dim loGv = CType(loForm.Controls("gvPlatformType"), R_RadGridView)
                    Dim Shown = Function() CStr(loGv.CurrentRow.Cells("_CPLATFORM_TYPE").Value)
                    ' Row 1 is CLT2. After the Delete key removes it (confirmed Yes), the grid
                    ' shows CLT3, the row that followed it.
                    loGv.CurrentRow = loGv.Rows(1)
                    Press(loGv.GridControl, Keys.Delete)
                    Assert.Equal("CLT3", Shown())
                    ' Down moves from CLT3 to CLT4. Deleting CLT4 then shows CLT5, and Up from
                    ' CLT5 goes to CLT3, the row above it once CLT4 is gone.
                    Press(loGv.GridControl, Keys.Down)
                    Assert.Equal("CLT4", Shown())
                    Press(loGv.GridControl, Keys.Delete)
                    Assert.Equal("CLT5", Shown())
                    Press(loGv.GridControl, Keys.Up)
                    Assert.Equal("CLT3", Shown())
                    loForm.Close()
                End Using
            End Sub)
            ' GROUP_CONCAT with ORDER BY gives one comma-joined string in code order. It shows
            ' that exactly CLT2 and CLT4 were deleted.
            Assert.Equal("CLT1,CLT3,CLT5", ClientFixture.Scalar("SELECT GROUP_CONCAT(CPLATFORM_TYPE ORDER BY CPLATFORM_TYPE) FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE LIKE 'CLT%'"))
        Finally
            ClientFixture.Execute("DELETE FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE IN ('CLT2', 'CLT3', 'CLT4', 'CLT5')")
        End Try
    End Sub

    <Fact>
    Public Sub An_error_a_screen_lets_escape_is_shown_and_the_client_goes_on()
        Login.R_Logon(ClientFixture.COMPANY, "admin", "admin123")
        Using loMain As New MainForm
            loMain.Show()
            Application.DoEvents()
            ' GST01100 hands its answer to the form that opened it; opened from the list it has none, so its closing fails
            Dim loPopup = loMain.R_OpenProgram(Listed(loMain, "GST01100"))
            WithBoxes(DialogResult.OK, Sub()
                                           Application.DoEvents()
                                           ' Boxes raised while the pop-up finished loading are
                                           ' cleared, so only those raised by the close are
                                           ' compared.
                                           _Boxes.Clear()
                                           loPopup.Close()
                                           Application.DoEvents()
                                       End Sub)
            ' The error reaches the user as a message box instead of ending the client.
            Assert.Equal({"Object reference not set to an instance of an object"}, _Boxes)
            loPopup.Dispose()
            Assert.True(loMain.Visible)
            ' SAM02700 can still be opened and closed after the error, which shows the client kept
            ' working. It runs under WithBoxes so that any box it raises is answered.
            WithBoxes(DialogResult.OK, Sub() loMain.R_OpenProgram(Listed(loMain, "SAM02700")).Close())
        End Using
    End Sub

    <Fact>
    Public Sub A_company_without_a_licence_logs_on_and_gets_the_licence_refusal_from_its_program()
        ' CLN has no licence row, yet the logon succeeds. The licence mode is left empty and the
        ' number 0, which gives " 0" once joined.
        Login.R_Logon("CLN", "admin", "admin123")
        Assert.Equal(" 0", R_GlobalVar.LicenseMode & " " & R_GlobalVar.LicenseNumber)
        Using loMain As New MainForm
            WithBoxes(DialogResult.OK, Sub()
                                           loMain.Show()
                                           Application.DoEvents()
                                           loMain.R_OpenProgram(Listed(loMain, "SAM02700")).Close()
                                       End Sub)
        End Using
        ' Distinct means the refusal may have been shown any number of times, but it must appear
        ' at least once and no other message may appear.
        Assert.Equal({"[01] License not found"}, _Boxes.Distinct())
    End Sub

    <Fact>
    Public Sub Each_program_of_the_seeded_menu_opens_from_the_list()
        ' CLM's menu is a copy of RCD's menu, so the programs tested are whatever that company
        ' has.
        Login.R_Logon("CLM", "admin", "admin123")
        Using loMain As New MainForm
            loMain.Show()
            Application.DoEvents()
            ' Without at least one item the loop below would pass without testing anything.
            Assert.NotEmpty(loMain.lvProgram.Items)
            Dim loFaults As New List(Of String)
            For Each loItem As ListViewItem In loMain.lvProgram.Items
                WithBoxes(DialogResult.OK, Sub()
                                               ' Boxes are cleared for each program, so a fault is
                                               ' reported only against the program that raised it.
                                               _Boxes.Clear()
                                               loMain.R_OpenProgram(CType(loItem.Tag, ProgramDTO))
                                               Application.DoEvents()
                                               ' The running program is read before the forms are
                                               ' closed, while the opened screen is still current.
                                               Dim lcPrgId As String = R_GlobalVar.PrgId
                                               ' OpenForms is copied with ToList because closing a
                                               ' form removes it from that collection. Every form
                                               ' except the main form is closed.
                                               For Each loOpen In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot loMain).ToList()
                                                   loOpen.Close()
                                               Next
                                               ' each opens as the running program; a pop-up opened without its caller fails at its owner or parameter
                                               If lcPrgId <> loItem.Text OrElse _Boxes.Any(Function(x) x.Contains("Object reference not set")) Then loFaults.Add(loItem.Text & ": " & lcPrgId & " " & String.Join("|", _Boxes))
                                           End Sub)
            Next
            ' Faults are collected rather than asserted one by one, so a single run reports every
            ' program that failed.
            Assert.Empty(loFaults)
        End Using
    End Sub

    <Fact>
    Public Sub Launcher_downloads_the_listed_files_that_are_newer_than_the_local_copy()
        ' Both folders are deleted and recreated, so each run starts with no local copies and no
        ' files left from an earlier run.
        Dim lcRemote = Path.Combine(Path.GetTempPath(), "clt_remote"), lcLocal = Path.Combine(Path.GetTempPath(), "clt_local")
        For Each lcDir In {lcRemote, lcLocal}
            If Directory.Exists(lcDir) Then Directory.Delete(lcDir, True)
            Directory.CreateDirectory(lcDir)
        Next
        ' Version.ini lists each file under [Files] with its version, and the launcher reads it
        ' from the served folder.
        File.WriteAllText(Path.Combine(lcRemote, "Version.ini"), "[Files]" & vbLf & "a.txt=1.9" & vbLf & "b.txt=1.0" & vbLf)
        File.WriteAllText(Path.Combine(lcRemote, "a.txt"), "A")
        File.WriteAllText(Path.Combine(lcRemote, "b.txt"), "B")
        Dim loServer = Process.Start(New ProcessStartInfo("python3", "-m http.server 8097 --bind 127.0.0.1 --directory " & lcRemote) With {.UseShellExecute = False})
        Try
            ' Polls up to 50 times, 100 ms apart (about 5 seconds), until the server accepts a TCP
            ' connection, so the launcher is not started before the server listens.
            For i = 1 To 50
                Try
                    Using loTcp As New TcpClient("127.0.0.1", 8097)
                    End Using
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Dim Download = Sub()
                               ' The launcher runs under mono from the test's bin folder with the
                               ' local folder as its argument. The test fails if the launcher has
                               ' not exited within 60 seconds.
                               Using loLauncher = Process.Start(New ProcessStartInfo("mono", "RealLauncher.exe " & lcLocal) With {.WorkingDirectory = ClientFixture.Bin, .UseShellExecute = False})
                                   Assert.True(loLauncher.WaitForExit(60000))
                               End Using
                           End Sub
            Download()
            ' With no local copies, the first run downloads both files.
            Assert.Equal("AB", File.ReadAllText(Path.Combine(lcLocal, "a.txt")) & File.ReadAllText(Path.Combine(lcLocal, "b.txt")))

            ' only a.txt has a newer version (1.10 > 1.9): b.txt keeps its local copy
            File.WriteAllText(Path.Combine(lcRemote, "Version.ini"), "[Files]" & vbLf & "a.txt=1.10" & vbLf & "b.txt=1.0" & vbLf)
            File.WriteAllText(Path.Combine(lcRemote, "a.txt"), "A2")
            ' The local b.txt is overwritten, so any download of it would show up. Getting "local"
            ' back proves b.txt was skipped, while a.txt was replaced with A2.
            File.WriteAllText(Path.Combine(lcLocal, "b.txt"), "local")
            Download()
            Assert.Equal("A2local", File.ReadAllText(Path.Combine(lcLocal, "a.txt")) & File.ReadAllText(Path.Combine(lcLocal, "b.txt")))
        Finally
            ' Kills the server in Finally so that port 8097 is freed even when an assertion fails.
            loServer.Kill()
        End Try
    End Sub
End Class
