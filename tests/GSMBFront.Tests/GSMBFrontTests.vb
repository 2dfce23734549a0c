Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports AccessButtonBack
Imports MySqlConnector
Imports R_Client
Imports R_Common
Imports R_FrontEnd

''' <summary>
''' Starts bin/ServiceHost.exe as GSMBFrontHost.exe on its own port with the rows of the tests: company
''' GBF with its own licence row, admin on property GBF01 (a copy of the seed's P001)
''' and chart of accounts centralised from company RCD.
''' </summary>
Public Class GSMBFrontFixture
    Implements IDisposable

    ''' <summary>
    ''' Company of the rows the fixture makes; tests log on with it.
    ''' </summary>
    Public Const COMPANY As String = "GBF"
    ''' <summary>
    ''' Address passed to the host started below.
    ''' </summary>
    Private Const BASE_ADDRESS As String = "127.0.0.1:8142/"
    ''' <summary>
    ''' Host process; killed on Dispose if still running.
    ''' </summary>
    Private ReadOnly _Process As Process
    ''' <summary>
    ''' Tables keyed by property; the constructor copies their P001 rows to GBF01, and Cleanup
    ''' deletes GBF01 rows from each.
    ''' </summary>
    Private Shared ReadOnly _Tables As String() = {"BPM_PROPERTY", "BPM_PROPERTY_USER", "GSM_TRANSACTION_CODE", "GSM_DEPARTMENT", "GSM_DEPT_USER",
                                                  "GSM_PERIOD", "GSM_PERIOD_DT", "GSM_TRANSACTION_NUMBER", "GSM_TRANSACTION_APPROVAL",
                                                  "GSM_TRANSACTION_REPLACEMENT", "GSM_TRANSACTION_PARAM", "GSM_TRANSACTION_DEPARTMENT"}

    ''' <summary>
    ''' Collection fixture: xUnit builds it once for the whole "GSMBFront" collection before its
    ''' first test and disposes it after the last.
    ''' </summary>
    Public Sub New()
        Dim lcBin As String = Path.GetDirectoryName(GetType(GSMBFrontFixture).Assembly.Location)
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' Rows left behind by an earlier run that never reached Dispose are removed first, so the
        ' inserts below do not hit existing keys.
        Cleanup()
        ' Company GBF with a licence row, admin given to it, and its chart of accounts (data code
        ' 0003) centralised from RCD, all in one command.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('GBF', 'GSM-B screens', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('GBF', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('GBF', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO GSB_CENTRALIZED_DATA (CCOMPANY_ID, CDATA_CODE, CSOURCE_COMPANY_ID) VALUES ('GBF', '0003', 'RCD')")
        For Each lcTable As String In _Tables
            ' Each table's P001 rows go through temporary table T, are re-keyed to GBF01 (and to
            ' company GBF for BPM_PROPERTY and BPM_PROPERTY_USER, the tables starting with
            ' BPM_PROPERTY), and are inserted back; T lives only as long as the connection, so all
            ' four steps share one command.
            Execute("CREATE TEMPORARY TABLE T AS SELECT * FROM " & lcTable & " WHERE CPROPERTY_ID = 'P001';" &
                    "UPDATE T SET CPROPERTY_ID = 'GBF01'" & If(lcTable.StartsWith("BPM_PROPERTY"), ", CCOMPANY_ID = 'GBF'", "") & ";" &
                    "INSERT INTO " & lcTable & " SELECT * FROM T; DROP TEMPORARY TABLE T")
        Next
        ' The host starts only after its data exists.
        _Process = StartHost(lcBin, "GSMBFrontHost", BASE_ADDRESS)
    End Sub

    Public Shared Sub Cleanup()
        ' Removes every GBF row the tests or the fixture can make, including locks and account
        ' properties, and clears admin's failed logons and lockout so later logons are not
        ' refused.
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'GBF'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'GBF';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'GBF'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'GBF';" &
                "DELETE FROM GSB_CENTRALIZED_DATA WHERE CCOMPANY_ID = 'GBF'; DELETE FROM GSB_COA WHERE CCOMPANY_ID = 'GBF';" &
                "DELETE FROM GSB_COA_PROPERTY WHERE CCOMPANY_ID = 'GBF';" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
        For Each lcTable As String In _Tables
            Execute("DELETE FROM " & lcTable & " WHERE CPROPERTY_ID = 'GBF01'")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill only if the host has not exited already, then the data is removed as well.
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Each call opens its own connection; ExecuteScalar returns the first column of the first row,
    ''' Nothing when there is no row and DBNull for a NULL value, so the tests pass queries that
    ''' return a single value.
    ''' </summary>
    Public Shared Function Scalar(pcQuery As String) As Object
        ' The database password is taken from the DB_PASSWORD environment variable when it is set.
        Using loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                           If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
            loConn.Open()
            Return New MySqlCommand(pcQuery, loConn).ExecuteScalar()
        End Using
    End Function

    Public Shared Sub Execute(pcQuery As String)
        ' Runs the statements and drops whatever the first one returns.
        Scalar(pcQuery)
    End Sub
End Class

''' <summary>
''' Ties the name "GSMBFront" to the fixture, so both test classes share one host and one set of
''' rows, and xUnit runs the tests of one collection one after another rather than side by side.
''' </summary>
<CollectionDefinition("GSMBFront")>
Public Class GSMBFrontCollection
    Implements ICollectionFixture(Of GSMBFrontFixture)
End Class

''' <summary>Opening a program and reaching its controls, for the screen tests of this project.</summary>
Friend Module GSMBScreens
    ''' <summary>The program's form, created and shown as the client's program list does.</summary>
    Friend Function Open(pcProgram As String) As R_FormBase
        ' Logs on anew for every program opened, as the company and user the fixture made.
        Login.R_Logon(GSMBFrontFixture.COMPANY, "admin", "admin123")
        Dim loForm As R_FormBase = New MainForm().R_OpenProgram(New ProgramDTO With {.CPROGRAM_ID = pcProgram, .CPROGRAM_NAME = pcProgram})
        ' Pumps pending messages so the form's load work is done before it is returned.
        Application.DoEvents()
        Return loForm
    End Function

    ''' <summary>
    ''' Finds the member whether public or not, a property first and otherwise a field; the result
    ''' is Object so callers can use the control late bound.
    ''' </summary>
    Friend Function Ctl(poForm As Object, pcName As String) As Object
        Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim loProp As PropertyInfo = poForm.GetType().GetProperty(pcName, leFlags)
        ' When neither a property nor a field has the name, GetField returns Nothing and the call
        ' fails with a NullReferenceException.
        Return If(loProp IsNot Nothing, loProp.GetValue(poForm, Nothing), poForm.GetType().GetField(pcName, leFlags).GetValue(poForm))
    End Function

    Friend Sub Click(poForm As Object, pcName As String)
        Dim loButton As Object = Ctl(poForm, pcName)
        ' PerformClick is found by reflection, so any control that has it works without knowing
        ' its type.
        loButton.GetType().GetMethod("PerformClick").Invoke(loButton, Nothing)
        Application.DoEvents()
    End Sub
End Module

<Collection("GSMBFront")>
Public Class GSMBFrontTests
    ''' <summary>
    ''' Texts of the boxes answered during the test, in order.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>Answers each message box with peAnswer while poAction runs, keeping their texts.</summary>
    Private Sub WithBoxes(peAnswer As DialogResult, poAction As Action)
        ' The Windows Forms timer ticks on the screen's thread while poAction pumps messages or a
        ' box waits in its own loop.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' Only message boxes are answered; other forms are left
                                         ' alone.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             ' Setting DialogResult closes the modal box and gives
                                             ' peAnswer to the code that showed it.
                                             loBox.DialogResult = peAnswer
                                         Next
                                     End Sub
            loTimer.Start()
            ' Runs on the calling thread while the timer is live; the timer is disposed once
            ' poAction returns.
            poAction()
        End Using
    End Sub

    <Fact>
    Public Sub GSM01100_lists_the_codes_of_the_chosen_property_and_saves_an_edited_name()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("GSM01100")
                ' The property list starts on GBF01, the property the fixture gave admin in GBF.
                Assert.Equal("GBF01", CStr(Ctl(loForm, "cmbProperty").SelectedValue))
                Assert.Equal({"Edit", "Save", "Cancel"}, {"R_Edit1", "R_Save1", "R_Cancel1"}.Select(Function(c) CStr(Ctl(loForm, c).Text)))
                Dim loGrid = CType(Ctl(loForm, "gvTransactionCode"), R_RadGridView)
                Assert.Contains("110020", loGrid.Rows.Select(Function(r) CStr(r.Cells("_CTRANSACTION_CODE").Value)))
                ' Only two columns, name before code.
                Assert.Equal({"_CTRANSACTION_NAME", "_CTRANSACTION_CODE"}, loGrid.Columns.Select(Function(c) c.Name))
                ' 110020 is made the current row before Edit, so its record is the one edited.
                loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_CTRANSACTION_CODE").Value) = "110020")
                Application.DoEvents()
                Click(loForm, "R_Edit1")
                CType(Ctl(loForm, "tbTransactionNm"), Control).Text = "Goods Permit GBF"
                Click(loForm, "R_Save1")
            End Using
        End Sub)
        ' Saving raised no box at all.
        Assert.Empty(_Boxes)
        ' the related table, program and report left empty stay NULL
        Assert.Equal("Goods Permit GBF", GSMBFrontFixture.Scalar("SELECT CONCAT_WS('|', CTRANSACTION_NAME, CTABLE_NAME, CPROGRAM_ID, CREPORT_ID) FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110020'"))
        ' P001's copy of 110020 keeps its name, so the edit touched only GBF01's row.
        Assert.Equal("Goods Permit", GSMBFrontFixture.Scalar("SELECT CTRANSACTION_NAME FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = 'P001' AND CTRANSACTION_CODE = '110020'"))
    End Sub

    <Fact>
    Public Sub GSB01010_synchronises_the_chosen_data_code_to_the_current_company_after_confirmation()
        ' Yes answers the confirmation that Process asks before synchronising.
        WithBoxes(DialogResult.Yes, Sub()
            Dim loForm = Open("GSB01010")
            Dim loCombo = Ctl(loForm, "cmbDataCode")
            ' The destination shown is the logged-on company.
            Assert.Equal("GBF", CType(Ctl(loForm, "txtDestination"), Control).Text)
            ' The first data code is chosen; its description is checked next.
            loCombo.SelectedIndex = 0
            Application.DoEvents()
            Assert.Equal("Chart of accounts", CType(Ctl(loForm, "txtDataDesc"), Control).Text)
            Click(loForm, "btnProcess")
        End Sub)
        ' The confirmation, then the completion box, and nothing else.
        Assert.Equal({"Synchronise the chosen data to the current property?", "Synchronisation is complete."}, _Boxes)
        ' No RCD account is missing from GBF afterwards; COUNT comes back as a 64-bit integer,
        ' hence 0L.
        Assert.Equal(0L, GSMBFrontFixture.Scalar("SELECT COUNT(*) FROM GSB_COA R WHERE R.CCOMPANY_ID = 'RCD' AND NOT EXISTS" &
                                                 " (SELECT 1 FROM GSB_COA G WHERE G.CCOMPANY_ID = 'GBF' AND G.CGLACCOUNT_NO = R.CGLACCOUNT_NO)"))
    End Sub
    <Fact>
    Public Sub GSM01000_shows_a_code_and_saves_its_edited_numbering_prefix()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("GSM01000")
                Assert.Equal("GBF01", CStr(Ctl(loForm, "cmbProperty").SelectedValue))
                Dim loGrid = CType(Ctl(loForm, "gvTransCode"), R_RadGridView)
                loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_cTransactionCode").Value) = "110020")
                Application.DoEvents()
                ' The row chosen in the grid has reached the binding source, so Edit works on
                ' 110020.
                Assert.Equal("110020", CType(Ctl(loForm, "bsGSM01000"), BindingSource).Current._cTransactionCode)
                Click(loForm, "btnEdit")
                Dim loPrefix = CType(Ctl(loForm, "txtPrefix"), Control)
                loPrefix.Text = "GB"
                ' WriteValue pushes the typed text into the bound record now, since focus never
                ' leaves the box here.
                loPrefix.DataBindings(0).WriteValue()
                Click(loForm, "btnSave")
            End Using
        End Sub)
        Assert.Empty(_Boxes)
        ' The new prefix was stored for GBF01's 110020.
        Assert.Equal("GB", GSMBFrontFixture.Scalar("SELECT CPREFIX FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110020'"))
    End Sub

    <Fact>
    Public Sub GSM01000_draws_the_example_number_for_a_length_typed_into_its_spin_editor()
        ' Length 0 is stored first, below the least the spin editor takes in an edit.
        GSMBFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET INUMBER_LENGTH = 0 WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'")
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("GSM01000")
                Dim loGrid = CType(Ctl(loForm, "gvTransCode"), R_RadGridView)
                loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_cTransactionCode").Value) = "110040")
                Application.DoEvents()
                ' The check box has this caption.
                Assert.Equal("Enable Incremental Document (Numbering)", CStr(Ctl(loForm, "cbIncremental").Text))
                Click(loForm, "btnEdit")
                ' Numbering is turned on so the sequence and length editors take input.
                Ctl(loForm, "cbIncremental").Checked = True
                ' the number in slot 1, its length typed: each taken on Enter
                TypeKeys(Ctl(loForm, "spinSeq4"), "1" & vbCr)
                ' A length of 5 typed and taken on Enter.
                TypeKeys(Ctl(loForm, "spinLength"), "5" & vbCr)
                Dim loLabel = CType(Ctl(loForm, "lblExampleFormat"), Control)
                ' The example shows exactly five 9s: 99999 is there but not 999999.
                Assert.Contains("99999", loLabel.Text)
                Assert.DoesNotContain("999999", loLabel.Text)
                ' and drawn: the label's picture holds more than its background
                Using loPicture As New Drawing.Bitmap(loLabel.Width, loLabel.Height)
                    ' The label is drawn into a bitmap of its own size.
                    loLabel.DrawToBitmap(loPicture, New Drawing.Rectangle(Drawing.Point.Empty, loLabel.Size))
                    ' Every pixel is read, index i going to column i Mod width and row i \ width,
                    ' e.g. with a width of 100, i = 250 gives (50, 2); more than one colour means
                    ' something was drawn over the background.
                    Assert.True(Enumerable.Range(0, loPicture.Width * loPicture.Height).Select(Function(i) loPicture.GetPixel(i Mod loPicture.Width, i \ loPicture.Width).ToArgb()).Distinct().Count() > 1)
                End Using
                ' Cancel brings back the stored record, whose length of 0 is below the edit's least of 2
                Click(loForm, "btnCancel")
                ' numbering ticked off in an edit: the length of 0 the screen sets is stored, not the spinner's least
                Click(loForm, "btnEdit")
                ' Ticked on and then off in the edit, so the screen sets the length back to 0
                ' before Save.
                Ctl(loForm, "cbIncremental").Checked = True
                Ctl(loForm, "cbIncremental").Checked = False
                Click(loForm, "btnSave")
            End Using
        End Sub)
        ' Neither Cancel nor Save raised a box.
        Assert.Empty(_Boxes)
        ' The stored length is 0, the one the screen set on unticking.
        Assert.Equal(0, CInt(GSMBFrontFixture.Scalar("SELECT INUMBER_LENGTH FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040'")))
    End Sub

    <Fact>
    Public Sub GSM01000_generates_the_default_numbering_format_of_the_property()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("GSM01000")
                ' The Generate button is shown for this property.
                Assert.True(CType(Ctl(loForm, "btnGenerate"), Control).Visible)
                Click(loForm, "btnGenerate")
            End Using
        End Sub)
        ' Generating shows one box; its text is not checked.
        Assert.Equal(1, _Boxes.Count)
        ' Every GBF01 code now has sequence 01 set to '02' and '-' as delimiter, so none is
        ' counted.
        Assert.Equal(0L, GSMBFrontFixture.Scalar("SELECT COUNT(*) FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = 'GBF01' AND NOT (CSEQUENCE01 = '02' AND CTRANSACTION_DELIMITER = '-')"))
    End Sub

    <Fact>
    Public Sub GSM01300_lists_the_accounts_of_a_type_and_adds_one_inline_a_normal_one_only_with_BS_IS_and_Db_Cr()
        ' An account of type 0 that must already be in the list after Refresh.
        GSMBFrontFixture.Execute("INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)" &
                                 " VALUES ('GBF', '9001', 'Petty cash', '0', 'B', 'D', 'admin', NOW(), 'admin', NOW())")
        ' Gives both new numbers' rows if stored; only 9002 is expected.
        Dim lcStored = "SELECT GROUP_CONCAT(CONCAT_WS(' ', CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR)) FROM GSB_COA WHERE CCOMPANY_ID = 'GBF' AND CGLACCOUNT_NO IN ('9002', '9003')"
        ' Filled inside the Using, so only boxes raised before the form closes are compared.
        Dim loBoxes As String() = Nothing
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("GSM01300")
                ' the first type of the list
                Ctl(loForm, "cmbAccountType").SelectedIndex = 0
                Assert.Equal("Normal account", CType(Ctl(loForm, "cmbAccountType"), Control).Text)
                Click(loForm, "btnRefresh")
                Dim loGrid = CType(Ctl(loForm, "gvCoa"), R_RadGridView)
                Assert.Contains("9001", loGrid.Rows.Select(Function(r) CStr(r.Cells("_cGlAccountNo").Value)))
                ' AddNewRow leaves the new row current, and that row is filled in.
                loGrid.AddNewRow()
                Dim loRow = loGrid.CurrentRow
                loRow.Cells("_cGlAccountNo").Value = "9002"
                loRow.Cells("_cGlAccountName").Value = "Site cash"
                ' BS/IS and debit/credit are chosen by name; their cells keep the codes
                Choose(loGrid, "_cBsIs", "Balance sheet")
                ' Choose is given the names; the stored row shows the codes B and D.
                Choose(loGrid, "_cDbCr", "Debit")
                ' Moving to the first row leaves the new one, which is when it is checked and
                ' stored.
                loGrid.CurrentRow = loGrid.Rows(0)
                Application.DoEvents()
                ' a normal account without them is refused
                loRow = loGrid.AddNewRow()
                ' A second new account with neither BS/IS nor Db/Cr.
                loRow.Cells("_cGlAccountNo").Value = "9003"
                loRow.Cells("_cGlAccountName").Value = "Loose cash"
                ' Leaving it has it checked and refused.
                loGrid.CurrentRow = loGrid.Rows(0)
                Application.DoEvents()
                loBoxes = _Boxes.ToArray()
            End Using
        End Sub)
        ' One box holds both messages, joined by a line feed.
        Assert.Equal({"PS008 - BS/IS is required." & vbLf & "PS009 - Db/Cr is required."}, loBoxes)
        ' 9002 was stored with its codes; 9003 was not stored.
        Assert.Equal("9002 Site cash 0 B D", GSMBFrontFixture.Scalar(lcStored))
    End Sub

    <Fact>
    Public Sub GSM01300_Up_in_an_open_Db_Cr_cell_chooses_Debit_and_stores_it_only_when_the_row_is_left()
        GSMBFrontFixture.Execute("INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)" &
                                 " VALUES ('GBF', '9004', 'Bank charges', '0', 'I', 'C', 'admin', NOW(), 'admin', NOW()), ('GBF', '9005', 'Bank interest', '0', 'I', 'C', 'admin', NOW(), 'admin', NOW())")
        ' Db/Cr stored for 9005.
        Dim lcStored = "SELECT CDBCR FROM GSB_COA WHERE CCOMPANY_ID = 'GBF' AND CGLACCOUNT_NO = '9005'"
        ' Finally removes the two accounts even when the test fails, so later tests listing type 0
        ' do not find them.
        Try
            WithBoxes(DialogResult.OK, Sub()
                Using loForm = Open("GSM01300")
                    Ctl(loForm, "cmbAccountType").SelectedIndex = 0
                    Click(loForm, "btnRefresh")
                    Dim loGrid = CType(Ctl(loForm, "gvCoa"), R_RadGridView)
                    ' Grid position of 9005, used to click its row and the one above it.
                    Dim lnRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_cGlAccountNo").Value) = "9005").Index
                    ClickRow(loGrid, lnRow, "_cDbCr")
                    ' F2 opens the editor on the Db/Cr cell, which shows the stored Credit.
                    Key(Keys.F2)
                    Assert.Equal("Credit", loGrid.GridControl.EditingControl.Text)
                    ' Up picks Debit in the open editor; the row stays and nothing is stored yet
                    Key(Keys.Up)
                    ' The null-conditional gives Nothing if the editor has closed, which then
                    ' fails the comparison.
                    Assert.Equal("Debit", loGrid.GridControl.EditingControl?.Text)
                    ' The current row is still 9005.
                    Assert.Equal(lnRow, loGrid.CurrentRow.Index)
                    ' The database still holds C.
                    Assert.Equal("C", GSMBFrontFixture.Scalar(lcStored))
                    ' Clicking the name cell of the row above leaves the row, which is when its
                    ' Debit is stored.
                    ClickRow(loGrid, lnRow - 1, "_cGlAccountName")
                End Using
            End Sub)
            ' Neither the key presses nor the save raised a box.
            Assert.Empty(_Boxes)
            ' After leaving the row, D is stored.
            Assert.Equal("D", GSMBFrontFixture.Scalar(lcStored))
        Finally
            ' Runs whether the test passed or failed.
            GSMBFrontFixture.Execute("DELETE FROM GSB_COA WHERE CCOMPANY_ID = 'GBF' AND CGLACCOUNT_NO IN ('9004', '9005')")
        End Try
    End Sub
End Class
