Imports System.Diagnostics
Imports System.Reflection
Imports AccessButtonBack
Imports R_Client
Imports R_FrontEnd

''' <summary>
''' The pop-ups of GSM01000 (last numbers, approvers with their sequence and user lookup, department
''' list) opened from the program's own buttons, on transaction 110040 of the fixture's property.
''' </summary>
<Collection("GSMBFront")>
Public Class GSM01010Tests
    ''' <summary>
    ''' Holds the text of every message box answered during the test, in order. xUnit makes a new
    ''' instance per test, so the list starts empty each time, and tests assert on its count and
    ''' contents.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>Runs poAction with message boxes answered Yes, keeping their texts.</summary>
    Private Sub Run(poAction As Action)
        ' The WinForms timer ticks only while the UI thread pumps messages, which it does inside
        ' the modal dialogs and message boxes that poAction opens. Each tick reads the private
        ' msgbox_text field of any open MessageBoxForm through reflection, then sets DialogResult
        ' to Yes, which closes a modal form. This way every box is answered Yes and its text is
        ' kept.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' ToList takes a copy, so the loop does not enumerate
                                         ' Application.OpenForms while boxes are being closed.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             loBox.DialogResult = DialogResult.Yes
                                         Next
                                     End Sub
            loTimer.Start()
            Try
                poAction()
            Catch ex As Exception
                ' A failure is rethrown with the box texts joined by "|" as its message, so the
                ' report shows which messages appeared before it.
                Throw New Exception(String.Join("|", _Boxes), ex)
            End Try
        End Using
    End Sub

    ''' <summary>GSM01000 from the program list with transaction 110040 current.</summary>
    Private Shared Function OpenSetup() As R_FormBase
        ' The row is chosen by its _cTransactionCode cell, and First throws if 110040 is missing.
        ' DoEvents lets the form react to the new current row before a test clicks one of its
        ' buttons.
        Dim loForm As R_FormBase = Open("GSM01000")
        Dim loGrid = CType(Ctl(loForm, "gvTransCode"), R_RadGridView)
        loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_cTransactionCode").Value) = "110040")
        Application.DoEvents()
        Return loForm
    End Function

    ''' <summary>Runs poOpen, which shows a dialog of type T, and poDrive on it; the dialog is closed and disposed after.</summary>
    Private Shared Sub Dialog(Of T As Form)(poOpen As Action, poDrive As Action(Of T))
        Dim loFault As Exception = Nothing
        Dim loShown As T = Nothing
        ' poOpen blocks until the dialog closes, so the dialog is found and driven from this tick.
        ' The tick runs on the UI thread inside the dialog's message loop and checks every 100 ms
        ' for a visible form of type T.
        Using loTimer As New Timer With {.Interval = 100}
            AddHandler loTimer.Tick, Sub()
                                         Dim loDialog = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                         If loDialog Is Nothing OrElse Not loDialog.Visible Then Exit Sub
                                         ' The timer is stopped before poDrive runs, because
                                         ' poDrive can open nested dialogs whose loops would fire
                                         ' this tick again and drive the same dialog a second
                                         ' time.
                                         loTimer.Stop()
                                         loShown = loDialog
                                         ' An exception thrown inside the tick would escape into
                                         ' the dialog's message loop. It is kept in loFault
                                         ' instead, the dialog is still closed so that poOpen
                                         ' returns, and the exception is rethrown afterwards
                                         ' wrapped with T's name.
                                         Try
                                             poDrive(loDialog)
                                         Catch ex As Exception
                                             loFault = ex
                                         End Try
                                         If Not loDialog.IsDisposed Then loDialog.Close()
                                     End Sub
            loTimer.Start()
            poOpen()
        End Using
        ' disposed here, not by the finalizer thread, which a closing dialog's owner would fault
        loShown?.Dispose()
        If loFault IsNot Nothing Then Throw New Exception(GetType(T).Name, loFault)
        ' If the tick never found the dialog, loShown stays Nothing and the test fails with T's
        ' name.
        Assert.True(loShown IsNot Nothing, GetType(T).Name & " was not shown")
    End Sub

    ''' <summary>Types the user id into GSM01020 and leaves the box, which looks the user up.</summary>
    Private Shared Sub TypeUser(poForm As Object, pcUser As String)
        ' OnLostFocus is protected, so it is invoked through reflection. This raises the box's
        ' LostFocus without moving focus, and that event is what runs the lookup.
        Dim loBox = CType(Ctl(poForm, "txtUser"), Control)
        loBox.Text = pcUser
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loBox, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The result of Ctl is used late-bound to set Value. WriteValue then pushes the value through
    ''' the first data binding at once, so Save reads the new limit even though the spin box never
    ''' lost focus.
    ''' </summary>
    Private Shared Sub SetLimit(poForm As Object, pnLimit As Decimal)
        Dim loSpin = Ctl(poForm, "spinMinValue")
        loSpin.Value = pnLimit
        CType(loSpin, Control).DataBindings(0).WriteValue()
    End Sub

    Private Shared Function Approvers() As String
        ' Gives one entry per approver in sequence order, "sequence user limit", with the limit
        ' rounded and entries joined by ", ". After SeedApprovers it reads "1 appr1 100, 2 admin
        ' 200", and a limit of 2222.4 shows as 2222.
        Return CStr(GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', ISEQUENCE, CUSER_ID, ROUND(NVALUE)) ORDER BY ISEQUENCE SEPARATOR ', ') FROM GSM_TRANSACTION_APPROVAL" &
                                            " WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'"))
    End Function

    ''' <summary>Approval for all departments in mode 1, approvers appr1 (1, limit 100) and admin (2, limit 200).</summary>
    Private Shared Sub SeedApprovers()
        ' All approvals and replacements of property GBF01 are cleared before the insert, so each
        ' test that calls this starts from the same two approvers. CDEPT_CODE is empty because
        ' LAPPROVAL_DEPT is 0 here.
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_FLAG = 1, LUSE_THIRD_PARTY = 0, LAPPROVAL_DEPT = 0, CAPPROVAL_MODE = '1' WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040';" &
                                 "DELETE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01'; DELETE FROM GSM_TRANSACTION_REPLACEMENT WHERE CPROPERTY_ID = 'GBF01';" &
                                 "INSERT INTO GSM_TRANSACTION_APPROVAL (CPROPERTY_ID, CTRANSACTION_CODE, CDEPT_CODE, CUSER_ID, ISEQUENCE, NVALUE) VALUES" &
                                 " ('GBF01', '110040', '', 'appr1', 1, 100), ('GBF01', '110040', '', 'admin', 2, 200)")
    End Sub

    <Fact>
    Public Sub GSM01010_adds_the_last_number_of_a_period_and_deletes_only_an_unlocked_one()
        ' Sets numbering by period, without departments, with six-digit numbers, and stores a last
        ' number of 5 for 2024/01. lcStored lists rows as year and period followed by the number,
        ' e.g. "202401 5".
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LINCREMENT_FLAG = 1, CPERIOD_MODE = '1', LDEPT_MODE = 0, INUMBER_LENGTH = 6 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040';" &
                                 "INSERT INTO GSM_TRANSACTION_NUMBER (CPROPERTY_ID, CTRANSACTION_CODE, CCYEAR, CPERIOD_NO, CDEPT_CODE, ILAST_NUMBER) VALUES ('GBF01', '110040', '2024', '01', '', 5)")
        Dim lcStored As String = "SELECT GROUP_CONCAT(CONCAT(CCYEAR, CPERIOD_NO, ' ', ILAST_NUMBER) ORDER BY CPERIOD_NO) FROM GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = 'GBF01'"
        Try
            Run(Sub()
                    Using loForm = OpenSetup()
                        Dialog(Of GSM01000Front.GSM01010)(Sub() Click(loForm, "btnNumbering"),
                            Sub(f)
                                Dim loGrid = CType(Ctl(f, "gvGSM01010List"), R_RadGridView)
                                ' The grid shows year and period together, so the stored row
                                ' appears as 202401.
                                Assert.Equal({"202401"}, loGrid.Rows.Select(Function(r) CStr(r.Cells("_cPeriodNo").Value)))
                                loGrid.AddNewRow()
                                loGrid.Rows(1).Cells("_cPeriodNo").Value = "202402"
                                loGrid.Rows(1).Cells("_iLastNumber").Value = 7
                                ' Making the first row current again commits the new row. It is
                                ' saved without any message box, as the empty _Boxes and the
                                ' stored "202402 7" show.
                                loGrid.CurrentRow = loGrid.Rows(0)
                                Assert.Empty(_Boxes)
                                Assert.Equal("202401 5,202402 7", GSMBFrontFixture.Scalar(lcStored))

                                ' a row another user holds stays; the free one goes after the confirmation
                                ' (the rows are chosen by a click on their header, the Delete key deletes)
                                GSMBFrontFixture.Execute("INSERT INTO SAM_USER_LOCKING VALUES ('GBF', 'appr1', 'GSM01010', 'GSM_TRANSACTION_NUMBER', 'GBF 110040 0 202401 ')")
                                ClickRow(loGrid, 0)
                                Press(loGrid, Keys.Delete)
                                Assert.Equal(2, loGrid.Rows.Count)
                                ClickRow(loGrid, 1)
                                Press(loGrid, Keys.Delete)
                                Assert.Equal("202401 5", GSMBFrontFixture.Scalar(lcStored))
                            End Sub)
                    End Using
                End Sub)
            ' _Boxes was still empty before the deletes, so both boxes came during them.
            Assert.Equal(2, _Boxes.Count)
        Finally
            ' This runs in Finally so that even a failed test leaves no numbers or locks behind
            ' for the next test in the collection.
            GSMBFrontFixture.Execute("DELETE FROM GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = 'GBF01'; DELETE FROM SAM_USER_LOCKING WHERE CCOMPANY_ID = 'GBF'")
        End Try
    End Sub

    <Fact>
    Public Sub GSM01010_keeps_a_new_row_refused_for_its_period_until_the_period_is_picked_and_it_is_saved()
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LINCREMENT_FLAG = 1, CPERIOD_MODE = '1', LDEPT_MODE = 0, INUMBER_LENGTH = 6 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040';" &
                                 "INSERT INTO GSM_TRANSACTION_NUMBER (CPROPERTY_ID, CTRANSACTION_CODE, CCYEAR, CPERIOD_NO, CDEPT_CODE, ILAST_NUMBER) VALUES ('GBF01', '110040', '2024', '01', '', 5)")
        Try
            Run(Sub()
                    Using loForm = OpenSetup()
                        Dialog(Of GSM01000Front.GSM01010)(Sub() Click(loForm, "btnNumbering"),
                            Sub(f)
                                Dim loGrid = CType(Ctl(f, "gvGSM01010List"), R_RadGridView)
                                ' a new row left without its period is refused and stays; the user picks the period and leaves it again
                                loGrid.AddNewRow()
                                ' Clicking the last-number cell of row 0 leaves the new row while
                                ' its period is still empty. This is refused with a box whose text
                                ' starts with PS048, and the new row stays.
                                ClickRow(loGrid, 0, "_iLastNumber")
                                Assert.StartsWith("PS048", _Boxes.Single())
                                ' After 202402 is picked in the new row, leaving it again saves
                                ' it. No last number was entered, so it is stored as 0.
                                Choose(loGrid, "_cPeriodNo", "202402")
                                ClickRow(loGrid, 0, "_iLastNumber")
                            End Sub)
                    End Using
                End Sub)
            Assert.Equal("202401 5,202402 0", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT(CCYEAR, CPERIOD_NO, ' ', ILAST_NUMBER) ORDER BY CPERIOD_NO) FROM GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = 'GBF01'"))
        Finally
            GSMBFrontFixture.Execute("DELETE FROM GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = 'GBF01'")
        End Try
    End Sub

    <Fact>
    Public Sub GSM01020_adds_an_approver_edits_its_limit_and_replacement_user_and_renumbers_the_rest_after_a_delete()
        SeedApprovers()
        ' admin's limit is given a fractional part so that the last block can check that the
        ' rounded value on screen is never written back.
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_APPROVAL SET NVALUE = 2222.4 WHERE CPROPERTY_ID = 'GBF01' AND CUSER_ID = 'admin'")
        Run(Sub()
                Using loForm = OpenSetup()
                    Dialog(Of GSM01000Front.GSM01020)(Sub() Click(loForm, "btnApproval"),
                        Sub(f)
                            Dim loList = CType(Ctl(f, "gvTransApprove"), R_RadGridView)
                            ' Rows are listed in sequence order.
                            Assert.Equal({"appr1", "admin"}, loList.Rows.Select(Function(r) CStr(r.DataBoundItem._cUserId)))
                            Click(f, "btnAdd")
                            ' Typing appr2 looks the user up and fills the name. With limit 500,
                            ' the save appends appr2 as sequence 3, after the two seeded
                            ' approvers.
                            TypeUser(f, "appr2")
                            Assert.Equal("Second Approver", CType(Ctl(f, "txtUserName"), Control).Text)
                            SetLimit(f, 500)
                            Click(f, "btnSave")
                            Assert.Empty(_Boxes)
                            Assert.Equal("1 appr1 100, 2 admin 2222, 3 appr2 500", Approvers())

                            ' a user who already approves is refused
                            Click(f, "btnAdd")
                            ' appr1 already approves this transaction, so adding it again is
                            ' refused with a box starting PS036. Cancel then leaves add mode, and
                            ' that box is the only one so far.
                            TypeUser(f, "appr1")
                            Click(f, "btnSave")
                            Click(f, "btnCancel")
                            Assert.StartsWith("PS036", _Boxes.Single())

                            ' the edit also gives appr2 a temporary replacement user, saved with it
                            Click(f, "btnEdit")
                            ' Edit takes a lock row on GSM_TRANSACTION_APPROVAL, and the save
                            ' below releases it. The record edited is appr2, which is still
                            ' current after its add.
                            Assert.Equal(1L, GSMBFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSM_TRANSACTION_APPROVAL'"))
                            SetLimit(f, 750)
                            CType(Ctl(f, "chkReplace"), Telerik.WinControls.UI.RadCheckBox).Checked = True
                            Dim loReplacement = CType(Ctl(f, "gvReplacement"), R_RadGridView)
                            Dim loRow = loReplacement.AddNewRow()
                            loRow.Cells("_cUserReplacement").Value = "admin"
                            loRow.Cells("_lTemporary").Value = True
                            loRow.Cells("_dStartDate").Value = New Date(2025, 1, 1)
                            loRow.Cells("_dEndDate").Value = New Date(2025, 1, 31)
                            ' while the replacement row is open the approver can't be saved or cancelled
                            Assert.False(CType(Ctl(f, "btnSave"), Control).Enabled OrElse CType(Ctl(f, "btnCancel"), Control).Enabled)
                            loReplacement.CurrentRow = Nothing
                            Click(f, "btnSave")
                            ' The replacement is stored with its temporary flag as 1 and its dates
                            ' as yyyyMMdd text.
                            Assert.Equal("appr2 admin 1 20250101 20250131", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', CUSER_ID, CUSER_REPLACEMENT, LTEMPORARY, CSTART_DATE, CEND_DATE))" &
                                                                                                " FROM GSM_TRANSACTION_REPLACEMENT WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'"))
                            Assert.Equal(0L, GSMBFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSM_TRANSACTION_APPROVAL'"))
                            ' Deleting the first approver, appr1, moves the others up: admin
                            ' becomes 1 and appr2 becomes 2, as the final Approvers check shows.
                            loList.CurrentRow = loList.Rows(0)
                            Application.DoEvents()
                            Click(f, "btnDelete")
                            Assert.Equal({"admin", "appr2"}, loList.Rows.Select(Function(r) CStr(r.DataBoundItem._cUserId)))

                            ' admin's limit of 2222.4 shows as 2,222: a click into the box and out (onto Save) keeps it; a typed one is taken on leaving
                            Dim lcAdmin = "SELECT NVALUE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040' AND CUSER_ID = 'admin'"
                            ' The first pass only focuses the limit box and then moves focus to
                            ' Save, so the stored 2222.4 must survive the rounded display. The
                            ' second pass types 3333.5, which is taken on leaving the box and
                            ' later reads 3334 once rounded.
                            For Each lcTyped In {"", "3333.5"}
                                Click(f, "btnEdit")
                                If lcTyped = "" Then CType(Ctl(f, "spinMinValue"), Control).Focus() Else TypeKeys(Ctl(f, "spinMinValue"), lcTyped)
                                Application.DoEvents()
                                CType(Ctl(f, "btnSave"), Control).Focus()
                                Click(f, "btnSave")
                                Assert.Equal(If(lcTyped = "", 2222.4D, 3333.5D), CDec(GSMBFrontFixture.Scalar(lcAdmin)))
                            Next
                        End Sub)
                End Using
            End Sub)
        ' One box is the PS036 refusal and the other came with the delete.
        Assert.True(_Boxes.Count = 2, String.Join("|", _Boxes))
        Assert.Equal("1 admin 3334, 2 appr2 750", Approvers())
    End Sub

    <Fact>
    Public Sub GSM01020_stores_a_new_approver_with_the_department_picked_in_department_mode()
        ' Turns on department mode and removes GBF01's approvals, so the new approver is the first
        ' one.
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_FLAG = 1, LUSE_THIRD_PARTY = 0, LAPPROVAL_DEPT = 1, CAPPROVAL_MODE = '1' WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040';" &
                                 "DELETE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01'")
        Try
            Run(Sub()
                    Using loForm = OpenSetup()
                        Dialog(Of GSM01000Front.GSM01020)(Sub() Click(loForm, "btnApproval"),
                            Sub(f)
                                Click(f, "btnAdd")
                                ' In department mode the new approver takes its department from
                                ' cmbDeptCode. DoEvents lets the selection settle before it is
                                ' checked.
                                Ctl(f, "cmbDeptCode").SelectedValue = "ENG"
                                Application.DoEvents()
                                Assert.Equal("ENG", Ctl(f, "cmbDeptCode").SelectedValue)
                                TypeUser(f, "appr2")
                                SetLimit(f, 300)
                                Click(f, "btnSave")
                            End Sub)
                    End Using
                End Sub)
            Assert.Empty(_Boxes)
            ' The stored row carries ENG and sequence 1, the first in that department.
            Assert.Equal("ENG 1 appr2 300", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', CDEPT_CODE, ISEQUENCE, CUSER_ID, ROUND(NVALUE))) FROM GSM_TRANSACTION_APPROVAL" &
                                                                    " WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'"))
        Finally
            ' Only LAPPROVAL_DEPT is reset here; the next SeedApprovers deletes every approval of
            ' GBF01.
            GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_DEPT = 0 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'")
        End Try
    End Sub

    <Fact>
    Public Sub GSM01020_renumbers_only_the_deleted_approvers_department_in_department_mode_and_deletes_the_row_clicked_next()
        ' Lists approvals ordered by department, then sequence.
        Dim Stored = Function() GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', CDEPT_CODE, ISEQUENCE, CUSER_ID, ROUND(NVALUE)) ORDER BY CDEPT_CODE, ISEQUENCE SEPARATOR ', ')" &
                                                        " FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'")
        ' FIN has appr2 alone, while ENG has admin, appr1 and appr2 at sequences 1 to 3.
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_FLAG = 1, LUSE_THIRD_PARTY = 0, LAPPROVAL_DEPT = 1, CAPPROVAL_MODE = '1' WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040';" &
                                 "DELETE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01'; DELETE FROM GSM_TRANSACTION_REPLACEMENT WHERE CPROPERTY_ID = 'GBF01';" &
                                 "INSERT INTO GSM_TRANSACTION_APPROVAL (CPROPERTY_ID, CTRANSACTION_CODE, CDEPT_CODE, CUSER_ID, ISEQUENCE, NVALUE) VALUES ('GBF01', '110040', 'FIN', 'appr2', 1, 6400)," &
                                 " ('GBF01', '110040', 'ENG', 'admin', 1, 100), ('GBF01', '110040', 'ENG', 'appr1', 2, 200), ('GBF01', '110040', 'ENG', 'appr2', 3, 4321)")
        Try
            Run(Sub()
                    Using loForm = OpenSetup()
                        Dialog(Of GSM01000Front.GSM01020)(Sub() Click(loForm, "btnApproval"),
                            Sub(f)
                                Dim loList = CType(Ctl(f, "gvTransApprove"), R_RadGridView)
                                loList.CurrentRow = loList.Rows.First(Function(r) r.DataBoundItem._cDeptCode = "ENG" AndAlso r.DataBoundItem._cUserId = "appr1")
                                Application.DoEvents()
                                Click(f, "btnDelete")
                                ' the record in the detail is the row the grid shows current
                                Dim loShown = CType(Ctl(f, "bsTransApproval"), BindingSource).Current
                                Assert.Equal("ENG appr2", loList.CurrentRow.DataBoundItem._cDeptCode & " " & loList.CurrentRow.DataBoundItem._cUserId)
                                Assert.Equal("ENG appr2 2", loShown._cDeptCode & " " & loShown._cUserId & " " & loShown._iSequence)
                                Assert.Equal("ENG 1 admin 100, ENG 2 appr2 4321, FIN 1 appr2 6400", Stored())
                                ' a click on the row below (FIN appr2) shows that one, which Delete then deletes
                                ClickRow(loList, loList.CurrentRow.Index + 1)
                                loShown = CType(Ctl(f, "bsTransApproval"), BindingSource).Current
                                Assert.Equal("FIN appr2", loShown._cDeptCode & " " & loShown._cUserId)
                                Click(f, "btnDelete")
                                Assert.Equal({"ENG admin", "ENG appr2"}, loList.Rows.Select(Function(r) r.DataBoundItem._cDeptCode & " " & r.DataBoundItem._cUserId))
                            End Sub)
                    End Using
                End Sub)
            ' The two deletes gave two boxes.
            Assert.True(_Boxes.Count = 2, String.Join("|", _Boxes))
            Assert.Equal("ENG 1 admin 100, ENG 2 appr2 4321", Stored())
        Finally
            GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_DEPT = 0 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'; DELETE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01'")
        End Try
    End Sub

    <Fact>
    Public Sub GSM01000ChangeUserSequence_saves_the_order_the_approvers_were_moved_into()
        ' Department mode is off, with appr1 first and admin second.
        SeedApprovers()
        Run(Sub()
                Using loForm = OpenSetup()
                    Dialog(Of GSM01000Front.GSM01020)(Sub() Click(loForm, "btnApproval"),
                        Sub(f)
                            Dialog(Of GSM01000Front.GSM01000ChangeUserSequence)(Sub() Click(f, "popUpChangeUserSeq"),
                                Sub(p)
                                    Dim loGrid = CType(Ctl(p, "gvUnbound"), R_RadGridView)
                                    ' The popup's unbound grid lists the approvers in sequence
                                    ' order under the headers cUserId, cUserName and nValue.
                                    Assert.Equal({"appr1", "admin"}, loGrid.Rows.Select(Function(r) CStr(r.Cells(0).Value)))
                                    Assert.Equal({"cUserId", "cUserName", "nValue"}, loGrid.Columns.Select(Function(c) c.HeaderText))
                                    ' admin is made current, and the first button of the mover
                                    ' puts admin before appr1. The first button of the return
                                    ' control then closes the popup and hands the new order to the
                                    ' approval list.
                                    loGrid.CurrentRow = loGrid.Rows(1)
                                    CType(CType(Ctl(p, "R_MoverUnbound1"), Control).Controls(0), Button).PerformClick()
                                    CType(CType(Ctl(p, "R_ReturnPopUp1"), Control).Controls(0), Button).PerformClick()
                                    Application.DoEvents()
                                End Sub)
                            Assert.Equal({"admin", "appr1"}, CType(Ctl(f, "gvTransApprove"), R_RadGridView).Rows.Select(Function(r) CStr(r.DataBoundItem._cUserId)))
                        End Sub)
                End Using
            End Sub)
        Assert.True(_Boxes.Count = 1, String.Join("|", _Boxes))
        ' The new order is stored with renumbered sequences, and each limit stays with its user.
        Assert.Equal("1 admin 200, 2 appr1 100", Approvers())

        ' in department mode FIN, whose approver was added after the list was read, shows none of ENG's approvers
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_DEPT = 1 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040';" &
                                 "UPDATE GSM_TRANSACTION_APPROVAL SET CDEPT_CODE = 'ENG' WHERE CPROPERTY_ID = 'GBF01'")
        Try
            Run(Sub()
                    Using loForm = OpenSetup()
                        Dialog(Of GSM01000Front.GSM01020)(Sub() Click(loForm, "btnApproval"),
                            Sub(f)
                                ' Before this dialog opened, every approval was moved to ENG.
                                ' FIN's approver is inserted after the dialog has read its list,
                                ' yet the popup shows two rows for ENG and none for FIN. So the
                                ' popup filters the list read when the dialog opened, not the
                                ' table.
                                GSMBFrontFixture.Execute("INSERT INTO GSM_TRANSACTION_APPROVAL (CPROPERTY_ID, CTRANSACTION_CODE, CDEPT_CODE, CUSER_ID, ISEQUENCE, NVALUE) VALUES ('GBF01', '110040', 'FIN', 'appr2', 1, 300)")
                                Dialog(Of GSM01000Front.GSM01000ChangeUserSequence)(Sub() Click(f, "popUpChangeUserSeq"),
                                    Sub(p)
                                        Dim loGrid = CType(Ctl(p, "gvUnbound"), R_RadGridView)
                                        For Each lcDept In {"ENG", "FIN"}
                                            Ctl(p, "cmbDept").SelectedValue = lcDept
                                            Application.DoEvents()
                                            Assert.Equal(If(lcDept = "ENG", 2, 0), loGrid.Rows.Count)
                                        Next
                                    End Sub)
                            End Sub)
                    End Using
                End Sub)
            ' _Boxes still holds the first part's box, so a count of 1 means the second part
            ' raised none.
            Assert.True(_Boxes.Count = 1, String.Join("|", _Boxes))
        Finally
            GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_DEPT = 0 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'; DELETE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'GBF01'")
        End Try
    End Sub

    <Fact>
    Public Sub GSL00300_lists_the_users_and_returns_the_chosen_one_to_the_new_approver()
        SeedApprovers()
        Run(Sub()
                Using loForm = OpenSetup()
                    Dialog(Of GSM01000Front.GSM01020)(Sub() Click(loForm, "btnApproval"),
                        Sub(f)
                            ' straight from Add: the new approver's user id is empty text, which the return compares
                            Click(f, "btnAdd")
                            ' luvUser opens the lookup. appr2 is made current there, and its OK
                            ' button returns that user, filling both the user id and the name of
                            ' the new approver.
                            Dialog(Of GSM01000Front.GSL00300)(Sub() Click(f, "luvUser"),
                                Sub(l)
                                    Dim loGrid = CType(Ctl(l, "gvListUser"), R_RadGridView)
                                    loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("cUserId").Value) = "appr2")
                                    CType(Ctl(l, "R_ReturnLookUpAndFind1"), R_ReturnLookUpAndFind).R_OKButton.PerformClick()
                                End Sub)
                            Assert.Equal({"appr2", "Second Approver"}, {CType(Ctl(f, "txtUser"), Control).Text, CType(Ctl(f, "txtUserName"), Control).Text})
                            ' Cancel drops the new approver, so nothing is stored and no box
                            ' appears.
                            Click(f, "btnCancel")
                        End Sub)
                End Using
            End Sub)
        Assert.Empty(_Boxes)
    End Sub

    <Fact>
    Public Sub GSM01000DeptList_saves_the_ticked_departments_and_the_restrict_flag_as_a_batch()
        Run(Sub()
                Using loForm = OpenSetup()
                    Dialog(Of GSM01000Front.GSM01000DeptList)(Sub() Click(loForm, "btnDeptList"),
                        Sub(d)
                            Dim loTree = CType(Ctl(d, "trvDeptList"), Telerik.WinControls.UI.RadTreeView)
                            ' The department nodes are the children of the tree's first root node.
                            ' ENG is ticked and the restrict box is checked.
                            Dim loNodes = loTree.Nodes(0).Nodes.Cast(Of Telerik.WinControls.UI.RadTreeNode).ToList()
                            loNodes.First(Function(n) n.DataBoundItem.CDEPT_CODE = "ENG").Checked = True
                            CType(Ctl(d, "chkRestrict"), Telerik.WinControls.UI.RadCheckBox).Checked = True
                            ' OK starts the save as a batch. The loop pumps messages until the
                            ' dialog is hidden or disposed, giving up after 60 seconds, in which
                            ' case Dialog closes it.
                            Click(d, "btnOk")
                            Dim loWatch = Stopwatch.StartNew()
                            Do Until d.IsDisposed OrElse Not d.Visible OrElse loWatch.ElapsedMilliseconds > 60000
                                Application.DoEvents()
                                Threading.Thread.Sleep(50)
                            Loop
                        End Sub)
                End Using
            End Sub)
        ' One box appeared over the run. Afterwards ENG is the only department stored for 110040,
        ' and the restrict flag is set.
        Assert.True(_Boxes.Count = 1, String.Join("|", _Boxes))
        Assert.Equal("ENG", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CDEPT_CODE) FROM GSM_TRANSACTION_DEPARTMENT WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'"))
        Assert.True(CBool(GSMBFrontFixture.Scalar("SELECT LRESTRICT_EMP_BY_DEPT FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'")))
    End Sub
End Class
