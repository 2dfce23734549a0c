Imports System.Reflection
Imports AccessButtonBack
Imports R_Client
Imports R_FrontEnd
Imports Telerik.WinControls.UI

''' <summary>
''' Each SAM-A screen opened from the client's program list as the user admin of company SMA, its
''' handlers driven through its own buttons, boxes and grid against the host and the loaded database.
''' </summary>
Public MustInherit Class ScreenTest
    ''' <summary>
    ''' Texts of the message boxes that WithBoxes caught, in the order they were caught. It is an
    ''' instance field, so each test starts with an empty list, and the tests assert on both its
    ''' count and its content.
    ''' </summary>
    Protected ReadOnly _Boxes As New List(Of String)

    ''' <summary>
    ''' The data rows of earlier tests (company SMA rows and Z-prefixed IDs) are removed before
    ''' every test, because each test builds its expected grid contents on top of the loaded
    ''' database alone.
    ''' </summary>
    Public Sub New()
        SamaFixture.ClearData()
    End Sub

    ''' <summary>
    ''' Runs the action while a timer answers each message box with peAnswer and keeps its text.
    ''' </summary>
    Protected Sub WithBoxes(peAnswer As DialogResult, poAction As Action)
        ' A WinForms timer ticks on the UI thread whenever messages are pumped. A modal message
        ' box runs its own message loop, so the tick still fires while the box waits for an
        ' answer.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' The boxes are matched by the name of their type. ToList
                                         ' takes a snapshot, because setting DialogResult closes a
                                         ' box and so changes Application.OpenForms during the
                                         ' loop.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             ' The box text is read from a non-public field
                                             ' through reflection, so this depends on that field
                                             ' name existing on the box's type.
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             ' Setting DialogResult on a modal form closes it, and
                                             ' the code that called the box receives peAnswer as
                                             ' its result.
                                             loBox.DialogResult = peAnswer
                                         Next
                                     End Sub
            ' The timer is started before the action, so a box raised anywhere inside the action
            ' gets answered. Once the Using block disposes the timer, later boxes are no longer
            ' answered.
            loTimer.Start()
            poAction()
        End Using
    End Sub

    Protected Shared Sub InProgram(pcProgram As String, poAction As Action(Of R_FormBase))
        ' The code logs on as admin of the fixture's company before the main form is built. The
        ' program list then holds the programs that SamaFixture put on that user's ADMIN menu.
        Login.R_Logon(SamaFixture.COMPANY, "admin", "admin123")
        Using loMain As New MainForm
            loMain.Show()
            ' DoEvents lets the main form's load handlers run, so lvProgram is filled before it is
            ' searched.
            Application.DoEvents()
            ' Single throws if the program is missing from the list or appears twice. A menu set
            ' up wrongly therefore fails the test here.
            Dim loItem = loMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = pcProgram)
            ' The list item's Tag carries the ProgramDTO that the main form opens. The opened
            ' screen is what the test drives.
            Dim loForm = loMain.R_OpenProgram(CType(loItem.Tag, ProgramDTO))
            Application.DoEvents()
            poAction(loForm)
            ' The screen is closed explicitly before the Using block disposes the main form that
            ' opened it.
            loForm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the action while a timer hands the first form of type T that shows to poAnswer.
    ''' </summary>
    Protected Shared Sub WithDialog(Of T As Form)(poAnswer As Action(Of T), poAction As Action, Optional poWhich As Func(Of T, Boolean) = Nothing)
        ' This timer works like the one in WithBoxes, except that it gives the dialog object
        ' itself to poAnswer instead of answering it with a result.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' Only visible forms count. With T = Form, every open
                                         ' form matches, so poWhich is what narrows the search to
                                         ' the wanted window.
                                         Dim loDialog = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso (poWhich Is Nothing OrElse poWhich(f)))
                                         ' When no such dialog is open yet, the timer keeps
                                         ' polling. If no dialog ever shows, poAnswer never runs
                                         ' and the caller's asserts decide the outcome.
                                         If loDialog Is Nothing Then Exit Sub
                                         ' The timer is stopped before poAnswer runs. A later tick
                                         ' could otherwise hand the same still-visible dialog over
                                         ' a second time.
                                         loTimer.Stop()
                                         poAnswer(loDialog)
                                     End Sub
            loTimer.Start()
            poAction()
        End Using
    End Sub

    ''' <summary>
    ''' In VB, WithEvents control fields are exposed as properties of the same name, which is why
    ''' GetProperty finds the designer's controls. A wrong name makes GetValue fail with a null
    ''' reference.
    ''' </summary>
    Protected Shared Function Member(Of T)(poForm As Form, pcName As String) As T
        Return CType(poForm.GetType().GetProperty(pcName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(poForm), T)
    End Function

    ''' <summary>
    ''' Types into a bound box and hands the text to its binding, as leaving the box does.
    ''' </summary>
    Protected Shared Sub Type(poForm As Form, pcBox As String, pcText As String)
        Dim loBox = Member(Of Control)(poForm, pcBox)
        ' Setting Text alone leaves the bound data untouched until the box loses focus. The next
        ' line pushes the text to the data source at once.
        loBox.Text = pcText
        ' The box must have at least one data binding, or the index throws. Only the first binding
        ' is written.
        loBox.DataBindings(0).WriteValue()
    End Sub

    Protected Shared Sub Click(poForm As Form, pcButton As String)
        ' Button.PerformClick does nothing when the button cannot be selected, for example when it
        ' is disabled or hidden. A click on a button the screen has switched off is therefore
        ' silently skipped.
        Member(Of Button)(poForm, pcButton).PerformClick()
        ' DoEvents runs the messages that the click handler posted, so the screen's refreshes
        ' finish before the test asserts.
        Application.DoEvents()
    End Sub

    Protected Shared Function Column(poGrid As R_RadGridView, pcColumn As String) As String()
        ' The rows are late bound through Object. The result holds one string per row, in grid
        ' order, and a null cell gives Nothing.
        Return poGrid.Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells(pcColumn).Value)).ToArray()
    End Function

End Class

''' <summary>
''' Membership in the "SAMA screens" collection makes this class share the single SamaFixture
''' (company rows and host process) with the other screen test classes.
''' </summary>
<Collection("SAMA screens")>
Public Class SAM02600Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAM02600_lists_adds_edits_with_lock_and_deletes_platforms()
        ' Returns name, client secret and creator joined by spaces, or Nothing when the row is
        ' absent, because SamaFixture.Scalar returns Nothing for an empty result.
        Dim Stored = Function(pcId As String) SamaFixture.Scalar("SELECT CONCAT(CPLATFORM_NAME, ' ', CAPI_CLIENT_SECRET, ' ', CCREATE_BY) FROM SAB_PLATFORM WHERE CPLATFORM_ID = '" & pcId & "'")
        ' Yes answers any confirmation box, including the one raised by Delete below.
        WithBoxes(DialogResult.Yes, Sub() InProgram("SAM02600", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvPlatform")
            ' Only the two platforms from the loaded database are listed at the start, because
            ' ClearData removed all Z-prefixed IDs.
            Assert.Equal({"MSG01", "PAY01"}, Column(loGrid, "_CPLATFORM_ID"))
            Assert.Equal({"Add", "Edit", "Delete", "Save", "Cancel"}, {"btnAdd", "btnEdit", "btnDelete", "btnSave", "btnCancel"}.Select(Function(c) Member(Of Control)(loForm, c).Text))

            Click(loForm, "btnAdd")
            ' Each pair names a bound box and the text that Type writes through its binding.
            For Each loPair In {("txtPlatformId", "ZP1"), ("txtPlatformName", "Test"), ("txtPlatformCustId", "C1"), ("txtPlatformAppId", "A1"),
                                ("txtAPIURL", "http://127.0.0.1/api"), ("txtAPIClientId", "id"), ("txtAPIClientSecret", "s1")}
                Type(loForm, loPair.Item1, loPair.Item2)
            Next
            Click(loForm, "btnSave")
            ' No box appeared during Add and Save, so the save raised no message.
            Assert.Empty(_Boxes)
            ' The creator column holds "admin", the user that InProgram logged on.
            Assert.Equal("Test s1 admin", Stored("ZP1"))
            Assert.Contains("ZP1", Column(loGrid, "_CPLATFORM_ID"))

            Click(loForm, "btnEdit")
            ' Edit writes exactly one lock row, keyed by table name and the record's ID.
            Assert.Equal(1L, CLng(SamaFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAB_PLATFORM' AND CKEY_VALUE = 'ZP1'")))
            Type(loForm, "txtAPIClientSecret", "s2")
            Click(loForm, "btnSave")
            Assert.Equal("Test s2 admin", Stored("ZP1"))
            ' Save releases the lock. The count over the whole table is zero, so no other lock row
            ' was left behind either.
            Assert.Equal(0L, CLng(SamaFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAB_PLATFORM'")))
            ' an Edit then Cancel leaves the saved record's grid row as stored
            Click(loForm, "btnEdit")
            Type(loForm, "txtPlatformName", "CANCELLED NAME")
            Click(loForm, "btnCancel")
            ' Zip pairs each ID with the name in the same row. The row therefore still shows the
            ' saved name "Test", not the cancelled one.
            Assert.Contains("ZP1 Test", Column(loGrid, "_CPLATFORM_ID").Zip(Column(loGrid, "_CPLATFORM_NAME"), Function(a, b) a & " " & b))

            ' The delete confirmation is answered Yes by WithBoxes, so the row is really removed.
            Click(loForm, "btnDelete")
            Assert.Null(Stored("ZP1"))
            Assert.Equal({"MSG01", "PAY01"}, Column(loGrid, "_CPLATFORM_ID"))

            ' an empty ID is marked with the screen's message and not saved
            Click(loForm, "btnAdd")
            Click(loForm, "btnSave")
            ' The screen's own check marks the empty ID box through errProvider instead of raising
            ' a box.
            Assert.Equal("Platform ID is required.", Member(Of ErrorProvider)(loForm, "errProvider").GetError(Member(Of Control)(loForm, "txtPlatformId")))
            ' No row with an empty ID was written. ClearData also deletes such rows, so none could
            ' survive from an earlier run.
            Assert.Equal(0L, CLng(SamaFixture.Scalar("SELECT COUNT(*) FROM SAB_PLATFORM WHERE CPLATFORM_ID = ''")))
        End Sub))
    End Sub
End Class

<Collection("SAMA screens")>
Public Class GSM00100Test
    Inherits ScreenTest

    <Fact>
    Public Sub GSM00100_lists_sends_a_test_mail_and_refuses_to_delete_a_setting_in_use()
        Dim liPort As Integer
        ' The sink's port, as left in liPort by SmtpSink, goes into the new setting below, so a
        ' test send from ZS9 reaches the sink.
        Dim loSink = SAMABackTests.SmtpSink(liPort)
        ' The new setting has no credential columns, so those stay NULL. The later check relies on
        ' this.
        SamaFixture.Execute("INSERT INTO GSM_SMTP_CONFIG (CSMTP_ID, CSMTP_SERVER, ISMTP_PORT, CGENERAL_EMAIL_ADDRESS) VALUES ('ZS9', '127.0.0.1', " & liPort & ", 'zs9@localhost')")
        WithBoxes(DialogResult.OK, Sub() InProgram("GSM00100", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvSMTP")
            ' ZS9 is listed third, after the two loaded settings, so Rows(2) below selects it.
            Assert.Equal({"SMTP01", "SMTP02", "ZS9"}, Column(loGrid, "_CSMTP_ID"))
            Assert.Equal({"Add", "Edit", "Delete", "Save", "Cancel"}, {"btnAdd", "btnEdit", "btnDelete", "btnSave", "btnCancel"}.Select(Function(c) Member(Of Control)(loForm, c).Text))

            ' Changing CurrentRow and pumping messages lets the screen's selection handlers fill
            ' the detail boxes from the chosen row.
            loGrid.CurrentRow = loGrid.Rows(2)
            Application.DoEvents()
            Assert.Equal(liPort.ToString(), Member(Of Control)(loForm, "txtPort").Text)
            ' The recipient box is set directly, with no binding write, because the send handler
            ' reads it when the button is clicked.
            Member(Of Control)(loForm, "txtTestTo").Text = "to@localhost"
            Click(loForm, "btnTestSend")
            Assert.Contains("From: zs9@localhost", loSink.Result)
            ' OK closed the one box shown, the success message of the send.
            Assert.Equal({"The test message was sent."}, _Boxes)
            ' an Edit's save paints the stored port and address in the grid row at once
            Dim loPainted(3) As Object
            AddHandler loGrid.GridControl.CellFormatting, Sub(s, e) If e.RowIndex = 2 Then loPainted(e.ColumnIndex) = e.Value
            Click(loForm, "btnEdit")
            Type(loForm, "txtPort", "8339")
            Type(loForm, "txtEmail", "zs8@localhost")
            Click(loForm, "btnSave")
            Assert.Equal("8339 zs8@localhost", SamaFixture.Scalar("SELECT CONCAT(ISMTP_PORT, ' ', CGENERAL_EMAIL_ADDRESS) FROM GSM_SMTP_CONFIG WHERE CSMTP_ID = 'ZS9'"))
            ' the user and password boxes nobody touched leave them NULL
            Assert.Equal("-", SamaFixture.Scalar("SELECT CONCAT_WS(',', CSMTP_CREDENTIAL_USER, CSMTP_CREDENTIAL_PASSWORD, '-') FROM GSM_SMTP_CONFIG WHERE CSMTP_ID = 'ZS9'"))
            ' Columns 2 and 3 of the ZS9 row were repainted with the saved port and address,
            ' without a reload or a reselection.
            Assert.Equal({"8339", "zs8@localhost"}, {loPainted(2), loPainted(3)})

            ' SMTP01 is the setting referenced by company SMA's CSMTP_ID in SamaFixture, so
            ' deleting it must fail.
            loGrid.CurrentRow = loGrid.Rows(0)
            Application.DoEvents()
            Click(loForm, "btnDelete")
            Assert.Equal(1L, CLng(SamaFixture.Scalar("SELECT COUNT(*) FROM GSM_SMTP_CONFIG WHERE CSMTP_ID = 'SMTP01'")))
            ' The delete attempt added exactly one box to the success message from the earlier
            ' send.
            Assert.Equal(2, _Boxes.Count)

            ' an empty SMTP ID and a port that is no number are refused by the screen
            Click(loForm, "btnAdd")
            ' The text "x" cannot be read as a number, so both checks fail at the same save.
            Type(loForm, "txtPort", "x")
            Click(loForm, "btnSave")
            Assert.Equal("SMTP ID is required.", Member(Of ErrorProvider)(loForm, "errProvider").GetError(Member(Of Control)(loForm, "txtSMTPId")))
            Assert.Equal("Port must be a number.", Member(Of ErrorProvider)(loForm, "errProvider").GetError(Member(Of Control)(loForm, "txtPort")))
            ' Cancel ends the add before InProgram closes the screen.
            Click(loForm, "btnCancel")
        End Sub))
    End Sub
End Class

<Collection("SAMA screens")>
Public Class SAM02400Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAM02400_lists_gives_the_menu_access_checks_and_looks_up_the_SMTP_id()
        ' Both types belong to company SMA, so ClearData removes them before the next test.
        SamaFixture.Execute("INSERT INTO SAM_SMTP_TYPE (CCOMPANY_ID, CSMTP_TYPE_ID, CSMTP_ID, CSMTP_TYPE_DESCRIPTION) VALUES ('SMA', 'ZT1', 'SMTP01', 'First'), ('SMA', 'ZT2', 'SMTP02', 'Second')")
        WithBoxes(DialogResult.OK, Sub() InProgram("SAM02400", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvType")
            Assert.Equal({"ZT1 SMTP01", "ZT2 SMTP02"}, Column(loGrid, "_CSMTP_TYPE_ID").Zip(Column(loGrid, "_CSMTP_ID"), Function(a, b) a & " " & b))

            ' the menu gives this program the access "U" only
            Assert.False(Member(Of Control)(loForm, "R_Add1").Enabled OrElse Member(Of Control)(loForm, "R_Delete1").Enabled)
            ' Edit is the only action the "U" access leaves enabled.
            Click(loForm, "R_Edit1")
            Dim loBox = Member(Of Control)(loForm, "txtSMTPId")
            loBox.Text = "ZNONE"
            ' Setting Text does not move focus, so the non-public LostFocus handler is invoked
            ' directly to run its ID lookup.
            loForm.GetType().GetMethod("txtSMTPId_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, {loBox, EventArgs.Empty})
            Assert.Equal("SMTP ID is not found.", Member(Of ErrorProvider)(loForm, "errProvider").GetError(loBox))
            loBox.Text = "SMTP02"
            loForm.GetType().GetMethod("txtSMTPId_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, {loBox, EventArgs.Empty})
            ' An empty string from GetError means the earlier error was cleared once a known ID
            ' was entered.
            Assert.Equal("", Member(Of ErrorProvider)(loForm, "errProvider").GetError(loBox))
            ' the SMTP lookup (GSM00100) gives back the row chosen there
            WithDialog(Of GSM00100Front.GSM00100)(Sub(loDialog)
                                                      ' The lookup screen is driven through its binding
                                                      ' source. FindIndex gives -1 if SMTP01 is absent, so
                                                      ' the wrong row would then be returned.
                                                      Dim loRows = Member(Of BindingSource)(loDialog, "bsGrid")
                                                      ' CallByName reads the ID property late bound,
                                                      ' because the row type of the lookup list is not
                                                      ' referenced here.
                                                      loRows.Position = loRows.List.Cast(Of Object).ToList().FindIndex(Function(x) CStr(CallByName(x, "_CSMTP_ID", CallType.Get)) = "SMTP01")
                                                      ' The lookup panel's OK button returns the current
                                                      ' row to the calling screen.
                                                      Member(Of R_ReturnLookUpAndFind)(loDialog, "pnlLookup").R_OKButton.PerformClick()
                                                  End Sub, Sub() Click(loForm, "btnLookupSMTP"))
            ' The returned row's ID is written into the calling screen's box.
            Assert.Equal("SMTP01", loBox.Text)
            Click(loForm, "R_Cancel1")
            ' the screen shows its (empty) error list on each leaving; R_FrontEnd shows it as an empty box
            Assert.All(_Boxes, Sub(x) Assert.Equal("", x))
        End Sub))
    End Sub
End Class

<Collection("SAMA screens")>
Public Class SAM02500Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAM02500_lists_failed_mails_reprocesses_shows_and_deletes_one()
        For Each lcId In {"ZE1", "ZE2"}
            ' Both mails are active and flagged as failed with an error message, which is the
            ' state the screen lists.
            SamaFixture.Execute("INSERT INTO GST_EMAIL_OUTBOX (CEMAIL_ID, CEMAIL_TO, CEMAIL_SUBJECT, CEMAIL_BODY, CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, LFLAG_PRIORITY, LFLAG_HTML, LFLAG_ACTIVE, " &
                                "LFLAG_ERROR, CERROR_MESSAGE, CPROCESS_DATE, CVALID_UNTIL) VALUES ('" & lcId & "', 'a@localhost', 'Subject " & lcId & "', '<p>body</p>', 'SMA', 'admin', 'SAM02500', 0, 1, 1, 1, 'refused', '20240301', '20991231')")
        Next
        WithBoxes(DialogResult.Yes, Sub() InProgram("SAM02500", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvOutbox")
            Assert.Equal({"ZE1", "ZE2"}, Column(loGrid, "_CEMAIL_ID"))
            Assert.Equal("refused", CStr(loGrid.Rows(0).Cells("_CERROR_MESSAGE").Value))
            ' Both view buttons carry the same caption.
            Assert.Equal("View View", Member(Of Control)(loForm, "btnEmailBody").Text & " " & Member(Of Control)(loForm, "btnViewSMTP").Text)

            loGrid.CurrentRow = loGrid.Rows(1)
            Application.DoEvents()
            Click(loForm, "btnReprocess")
            ' Reprocess clears the error flag of the chosen mail, ZE2.
            Assert.False(CBool(SamaFixture.Scalar("SELECT LFLAG_ERROR FROM GST_EMAIL_OUTBOX WHERE CEMAIL_ID = 'ZE2'")))
            ' A mail without the error flag drops out of the list, leaving ZE1 as the only row.
            Assert.Equal({"ZE1"}, Column(loGrid, "_CEMAIL_ID"))

            ' the chosen mail shows with its user's name and its body in ViewTemplate, and is deleted
            loGrid.CurrentRow = loGrid.Rows(0)
            Application.DoEvents()
            Assert.Equal("ZE1", Member(Of Control)(loForm, "txtEmailId").Text)
            ' The user name is looked up from the mail's user ID. It is only checked to be
            ' non-empty.
            Assert.NotEqual("", Member(Of Control)(loForm, "txtUsername").Text)
            Dim lcBody As String = Nothing
            WithDialog(Of SAM02500Front.ViewTemplate)(Sub(loView)
                                                          ' The editor is a non-public field of the viewer,
                                                          ' and its Html is read late bound. Closing the
                                                          ' viewer lets the Click call return.
                                                          lcBody = CStr(CallByName(loView.GetType().GetField("_Editor", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loView), "Html", CallType.Get))
                                                          loView.Close()
                                                      End Sub, Sub() Click(loForm, "btnEmailBody"))
            Assert.Contains("body", lcBody)
            ' Yes answers the delete confirmation.
            Click(loForm, "btnDelete")
            Assert.Null(SamaFixture.Scalar("SELECT CEMAIL_ID FROM GST_EMAIL_OUTBOX WHERE CEMAIL_ID = 'ZE1'"))
        End Sub))
    End Sub

    <Fact>
    Public Sub SAM02500_shows_no_valid_until_date_for_a_mail_without_a_process_date()
        ' Each string supplies ID and process date. ZE4 has an empty process date, and neither row
        ' sets CVALID_UNTIL.
        For Each lcRow In {"'ZE3', '20240301'", "'ZE4', ''"}
            SamaFixture.Execute("INSERT INTO GST_EMAIL_OUTBOX (CEMAIL_ID, CPROCESS_DATE, CEMAIL_TO, CEMAIL_SUBJECT, CEMAIL_BODY, CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, LFLAG_PRIORITY, LFLAG_HTML, LFLAG_ACTIVE, " &
                                "LFLAG_ERROR, CERROR_MESSAGE) VALUES (" & lcRow & ", 'a@localhost', 'Subject', '<p>body</p>', 'SMA', 'admin', 'SAM02500', 0, 1, 1, 1, 'refused')")
        Next
        WithBoxes(DialogResult.Yes, Sub() InProgram("SAM02500", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvOutbox")
            Dim loDate = Member(Of R_RadDateTimePicker)(loForm, "dtpValidUntil")
            loGrid.CurrentRow = loGrid.Rows(0)
            Application.DoEvents()
            ' The picker shows ZE3's process date even though no valid-until value was stored. The
            ' shown date therefore follows the process date.
            Assert.Equal(New Date(2024, 3, 1), loDate.NullableValue.Value)
            loGrid.CurrentRow = loGrid.Rows(1)
            Application.DoEvents()
            Assert.Equal("ZE4", Member(Of Control)(loForm, "txtEmailId").Text)
            ' A mail with an empty process date leaves the picker with no value at all.
            Assert.Null(loDate.NullableValue)
        End Sub))
        ' The rows are removed at once, though the next test's ClearData would also delete them as
        ' company SMA rows.
        SamaFixture.Execute("DELETE FROM GST_EMAIL_OUTBOX WHERE CEMAIL_ID IN ('ZE3', 'ZE4')")
    End Sub
End Class

<Collection("SAMA screens")>
Public Class SAM02300Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAM02300_lists_the_users_reports_fetches_views_and_deletes_one()
        ' ZR1 carries file content and ZR2 an empty file. Both have status 2 and belong to user
        ' admin of company SMA.
        SamaFixture.Execute("INSERT INTO SAM_REPORT (CREPORT_GUID, CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CREPORT_NAME, CREPORT_EXTENSION, IREPORT_STATUS, DREPORT_PROCESS_DATE, OREPORT_FILE) VALUES " &
                            "('ZR1', 'SMA', 'admin', 'SAM02500', 'Zreport', 'pdf', 2, '2024-03-05 10:00:00', '%PDF-Z'), " &
                            "('ZR2', 'SMA', 'admin', 'SAM02500', 'Zlayout', 'rpt', 2, '2024-03-06 10:00:00', '')")
        WithBoxes(DialogResult.OK, Sub() InProgram("SAM02300", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvReport")
            Assert.Contains("Zreport", Column(loGrid, "_CREPORT_NAME"))
            Dim loRow = loGrid.Rows.Cast(Of Object).Single(Function(r) CStr(r.Cells("_CREPORT_NAME").Value) = "Zreport")
            ' The grid value carries only the day. A time part would make the comparison with a
            ' midnight Date fail.
            Assert.Equal(New Date(2024, 3, 5), CDate(loRow.Cells("_DREPORT_PROCESS_DATE").Value))
            ' The non-public GetByteFile is invoked with the row's bound object, and it returns
            ' the stored file bytes.
            Dim laFile = CType(loForm.GetType().GetMethod("GetByteFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, {loRow.DataBoundItem}), Byte())
            Assert.Equal("%PDF-Z", Text.Encoding.ASCII.GetString(laFile))

            ' a report file (.rpt) shows in the report viewer; a deleted report leaves the list
            loGrid.CurrentRow = loGrid.Rows.Cast(Of GridViewRowInfo).Single(Function(r) CStr(r.Cells("_CREPORT_NAME").Value) = "Zlayout")
            Dim llShown As Boolean
            WithDialog(Of Form)(Sub(loViewer)
                                    llShown = True
                                    loViewer.Close()
                                End Sub, Sub() Click(loForm, "btnView"), Function(f) f.Controls.Cast(Of Control).Any(Function(c) c.GetType().Name = "CrystalReportViewer"))
            Assert.True(llShown)
            Click(loForm, "btnDelete")
            Assert.Null(SamaFixture.Scalar("SELECT CREPORT_GUID FROM SAM_REPORT WHERE CREPORT_GUID = 'ZR2'"))
            Assert.DoesNotContain("Zlayout", Column(loGrid, "_CREPORT_NAME"))
            ' The delete raised exactly one box, the confirmation, which OK answered.
            Assert.Equal({"Are you sure want to delete this record?"}, _Boxes)
        End Sub))
    End Sub
End Class

<Collection("SAMA screens")>
Public Class SAM01700Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAM01700_lists_the_companys_access_history()
        ' Both entries belong to the same program and user, ten minutes apart.
        SamaFixture.Execute("INSERT INTO SAM_ACCESS_HISTORY (CCOMPANY_ID, CPROGRAM_ID, CUSER_ID, CACTION, DCREATE_DATE) VALUES ('SMA', 'SAM02600', 'admin', 'OPEN', '2024-03-01 09:00:00'), " &
                            "('SMA', 'SAM02600', 'admin', 'CLOSE', '2024-03-01 09:10:00')")
        WithBoxes(DialogResult.OK, Sub() InProgram("SAM01700", Sub(loForm)
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvHistory")
            ' The later CLOSE entry comes first, so the list is newest first.
            Assert.Equal({"CLOSE", "OPEN"}, Column(loGrid, "CACTION"))
            ' The program ID is shown as the program's name from the program list.
            Assert.Equal({"Platform", "Platform"}, Column(loGrid, "CPROGRAM_NAME"))
            Assert.Empty(_Boxes)
        End Sub))
    End Sub
End Class

<Collection("SAMA screens")>
Public Class SAI00100Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAI00100_searches_by_filters_and_clears_a_time_range()
        ' A time one day back falls inside a recent range. The entry dated long ago does not.
        Dim lcRecent As String = Date.Now.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss")
        SamaFixture.Execute("INSERT INTO SAM_ACCESS_HISTORY (CCOMPANY_ID, CPROGRAM_ID, CUSER_ID, CACTION, DCREATE_DATE) VALUES ('SMA', 'SAM02600', 'admin', 'OPEN', '" & lcRecent & "'), " &
                            "('SMA', 'SAM02600', 'admin', 'CLOSE', '" & lcRecent & "'), ('SMA', 'SAM02400', 'admin', 'OPEN', '2020-01-01 10:00:00')")
        WithBoxes(DialogResult.OK, Sub() InProgram("SAI00100", Sub(loForm)
            Member(Of RadCheckedDropDownList)(loForm, "cmbProgram").Items.Single(Function(x) CStr(x.Value) = "SAM02600").Checked = True
            Member(Of RadCheckedDropDownList)(loForm, "cmbAction").Items.Single(Function(x) CStr(x.Value) = "OPEN").Checked = True
            ' The program filter excludes the SAM02400 entry, and the action filter excludes
            ' CLOSE.
            Click(loForm, "btnSearch")
            Dim loGrid = Member(Of R_RadGridView)(loForm, "gvHistory")
            Assert.Equal({"SAM02600 OPEN"}, Column(loGrid, "CPROGRAM_ID").Zip(Column(loGrid, "CACTION"), Function(a, b) a & " " & b))
        End Sub))

        ' The clear form is opened on its own. The logon made by InProgram above is still in
        ' effect.
        Using loClear As New SAI00100Front.ClearHistoryForm
            WithBoxes(DialogResult.OK, Sub()
                loClear.Show()
                Application.DoEvents()
                Member(Of RadDropDownList)(loClear, "cmbTimeRange").SelectedValue = "2"
                Application.DoEvents()
                ' Only the two recent entries are counted for the chosen range. The old entry is
                ' the one left after the clear.
                Assert.Equal("2 item(s) found", Member(Of Control)(loClear, "lblCountData").Text)
                ' The first button of the popup panel confirms the clear, and its question box is
                ' answered OK.
                Member(Of Control)(loClear, "rtnPopup").Controls.OfType(Of Button)().First().PerformClick()
                Application.DoEvents()
            End Sub)
        End Using
        Assert.Equal("SAM02400", SamaFixture.Scalar("SELECT GROUP_CONCAT(CPROGRAM_ID) FROM SAM_ACCESS_HISTORY WHERE CCOMPANY_ID = 'SMA'"))
        ' The confirmation was the last box caught.
        Assert.Equal("Delete the history found? This cannot be undone.", _Boxes.Last())
    End Sub
End Class

<Collection("SAMA screens")>
Public Class SAM02100Test
    Inherits ScreenTest

    <Fact>
    Public Sub SAM02100_ViewTemplate_loads_a_template_with_its_image_and_its_result_saves_through_saveData()
        ' The template body refers to an image by the same file ID as the embedded row inserted
        ' next.
        SamaFixture.Execute("INSERT INTO GSM_EMAIL_TEMPLATE (CCOMPANY_ID, CTEMPLATE_ID, CTEMPLATE_DESC, CTEMPLATE_BODY) VALUES ('SMA', 'ZT1', 'Welcome', '<p>Hi <img src=""zlogo.png""></p>')")
        SamaFixture.Execute("INSERT INTO GSM_EMAIL_EMBEDDED_TEMPLATE (CCOMPANY_ID, CTEMPLATE_ID, CFILE_ID, CFILE_EXTENSION, OFILE) VALUES ('SMA', 'ZT1', 'zlogo.png', 'png', 'PNGZ')")
        ' The code logs on here because this test opens no program through InProgram.
        Login.R_Logon(SamaFixture.COMPANY, "admin", "admin123")
        Dim loResult As Dictionary(Of String, Object) = Nothing
        ' The owner receives the popup's result in its non-public _PopUpEntity once the popup
        ' returns.
        Using loOwner As New R_FormBase, loView As New SAM02100Front.ViewTemplate
            ' The non-public parameter puts the view in EDIT mode for template ZT1 before it
            ' loads.
            loView.GetType().GetField("_Parameter", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(loView,
                New SAM02100Front.ParameterStructure With {.CFLAG = "EDIT", .CCOMPID = "SMA", .CTEMPLATE_ID = "ZT1", .CTEMPLATE_DESC = "Welcome"})
            WithBoxes(DialogResult.OK, Sub()
                loOwner.Show()
                loView.Show(loOwner)
                Application.DoEvents()
                Assert.Equal("ZT1", Member(Of Control)(loView, "txtTemplateID").Text)
                Member(Of Control)(loView, "txtDesc").Text = "Welcome 2"
                ' The first button of the return panel sends the result back to the owner.
                Member(Of Control)(loView, "btnRtnPopup").Controls.OfType(Of Button)().First().PerformClick()
                Application.DoEvents()
            End Sub)
            Assert.Empty(_Boxes)
            ' The result is read after the Using ends. The dictionary stays reachable through
            ' loResult.
            loResult = CType(GetType(R_FormBase).GetField("_PopUpEntity", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loOwner), Dictionary(Of String, Object))
        End Using

        Dim loData = CType(loResult("Data"), R_Common.R_EmailEngineFrontPar)
        Dim loParam = CType(loResult("Param"), SAM02100Front.GSM00200ServiceRef.SAM02100DTO)
        Assert.Contains("zlogo.png", loData.Message.EMAIL_BODY)
        Assert.Equal("zlogo.png", loData.Embeddeds.Single().FileId)
        ' The save flag and the edited description travel in the Param entry.
        Assert.Equal(("EDIT", "Welcome 2"), (loParam._CFLAGSAVE, loParam._CTEMPLATE_DESC))
        ' the image's temporary file is handed over for the caller to delete
        Dim lcFile = CStr(CType(loResult("DeleteFiles"), ArrayList).Cast(Of Object).Single())
        Assert.True(IO.File.Exists(lcFile))
        IO.File.Delete(lcFile)
        Dim loClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02100Front.GSM00200ServiceRef.ISAM02100Service, SAM02100Front.GSM00200ServiceRef.SAM02100ServiceClient)(e_ServiceClientType.RegularService, "SAM02100Service/SAM02100Service.svc")
        ' saveData, called through the host, writes the edited description, which the query below
        ' confirms.
        loClient.saveData(New R_Common.R_EmailEngineCommandPar With {.Message = loData.Message}, loParam)
        Assert.Equal("Welcome 2", SamaFixture.Scalar("SELECT CTEMPLATE_DESC FROM GSM_EMAIL_TEMPLATE WHERE CCOMPANY_ID = 'SMA' AND CTEMPLATE_ID = 'ZT1'"))
    End Sub
End Class
