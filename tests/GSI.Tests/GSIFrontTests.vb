Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports AccessButtonBack
Imports R_BackEnd
Imports R_Client
Imports R_FrontEnd
Imports Telerik.WinControls.UI

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts bin/ServiceHost.exe as GSIFrontHost.exe on its own port with the rows of the screen tests: company GSQ with
''' its own licence row and the three GSI programs on admin's menu, two changes in its audit log (product Q1 edited by
''' GSM04300, department QD deleted by GSM00500) and two approvals of its log group BPM (QP1 and QP2).
''' </summary>
Public Class GSIFrontFixture
    Implements IDisposable

    ''' <summary>
    ''' The screens log on to this company, whose rows are separate from RCD's seed and TST.
    ''' </summary>
    Public Const COMPANY As String = "GSQ"
    ''' <summary>
    ''' Its own port keeps this host apart from any other test's host; StartHost rewrites the copied
    ''' config to it and points the client at it.
    ''' </summary>
    Private Const BASE_ADDRESS As String = "127.0.0.1:8190/"
    Private ReadOnly _Process As Process

    Public Sub New()
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        Dim lcBin As String = Path.GetDirectoryName(GetType(GSIFrontFixture).Assembly.Location)
        ' Clears rows an earlier run may have left before the inserts reuse the same keys.
        Cleanup()
        ' The two approvals are a day apart, so a from-date on the second day splits them. Each
        ' audit row carries a key value and a reference, which the pop-up tests query by.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('GSQ', 'GSI screens', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('GSQ', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('GSQ', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('GSQ', 'ADMIN', 'GSI00100', 'V'), ('GSQ', 'ADMIN', 'GSI00200', 'V'), ('GSQ', 'ADMIN', 'GSI01100', 'V');" &
                "INSERT INTO GST_AUDIT_LOG (CRECID, CFIELD_ID, CCOMPANY_ID, CTABLE_ID, CPROGRAM_ID, CUSER_ID, CACTION_FLAG, CKEY_VALUE, CREFERENCE, DAUDIT_DATE, COLD_VALUE, CNEW_VALUE) VALUES " &
                "('Q0001', 'CPRODUCT_NAME', 'GSQ', 'GSM_PRODUCT', 'GSM04300', 'admin', 'U', 'GSQ|Q1', 'Q1', '2026-03-02 10:00:00', 'Sand', 'Fine sand')," &
                "('Q0002', 'CDEPT_NAME', 'GSQ', 'GSM_DEPARTMENT', 'GSM00500', 'admin', 'D', 'P9|QD', 'QD', '2026-03-04 10:00:00', 'Sales', '');" &
                "INSERT INTO GSM_ACTIVITY_APPROVAL (CCOMPANY_ID, CAPPROVAL_CODE, CAPV_LOG_GRP, IAPPROVAL_OPTION) VALUES ('GSQ', 'BP00100', 'BPM', 1);" &
                "INSERT INTO GST_ACTIVITY_APPROVAL_LOG (CCOMPANY_ID, CAPPROVAL_CODE, CREFERENCE_NO, CAPPROVAL_USER_ID, CAPPROVAL_NOTE, DCREATE_DATE) VALUES " &
                "('GSQ', 'BP00100', 'QP1', 'admin', 'ok', '2026-03-02 08:00:00'), ('GSQ', 'BP00100', 'QP2', 'admin', 'fine', '2026-03-03 08:00:00')")
        ' Starts the host under the copy name GSIFrontHost and returns only once it reports its
        ' services.
        _Process = StartHost(lcBin, "GSIFrontHost", BASE_ADDRESS)
    End Sub

    Public Shared Sub Cleanup()
        ' Every table seeded above is cleared by company; GST_AUDIT_LOG and
        ' GST_ACTIVITY_APPROVAL_LOG are among them, so the counts checked by the delete test start
        ' from the seed alone.
        For Each lcTable As String In {"SAM_COMPANIES", "SAM_USER_COMPANY", "GST_LICENSE", "SAT_LOCKING", "SAM_MENU_PROGRAM", "GST_AUDIT_LOG", "GSM_ACTIVITY_APPROVAL", "GST_ACTIVITY_APPROVAL_LOG"}
            Execute("DELETE FROM " & lcTable & " WHERE CCOMPANY_ID = 'GSQ'")
        Next
        ' Clears admin's lockout state so each Login.R_Logon in the tests can succeed.
        Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    Public Shared Sub Execute(pcQuery As String)
        ' Goes through R_Db, so the rows land in the database the client's back end is configured
        ' for.
        Call New R_Db().SqlExecNonQuery(pcQuery)
    End Sub
End Class

''' <summary>
''' Every test in the collection shares one fixture, so the host starts once. The assembly attribute
''' above runs the tests one at a time, since they share the client's static session and
''' Application.OpenForms.
''' </summary>
<CollectionDefinition("GSI screens")>
Public Class GSIScreens
    Implements ICollectionFixture(Of GSIFrontFixture)
End Class

''' <summary>
''' Each GSI screen opened as the user admin of company GSQ from the client's program list (the pop-ups
''' directly with their parameter), its handlers driven through its own boxes and buttons.
''' </summary>
<Collection("GSI screens")>
Public Class GSIFrontTests

    ''' <summary>
    ''' Runs the action while a timer closes each message box; a message shown fails the test with its text.
    ''' </summary>
    Private Shared Sub NoBoxes(poAction As Action)
        ' The timer ticks on the UI thread, both while a modal message box runs its own loop and
        ' during the DoEvents calls, so each box is closed without a user.
        Dim loBoxes As New List(Of String)
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' ToList copies the matches first because closing a box
                                         ' changes OpenForms during the loop. The text is taken
                                         ' from the box's private field before DialogResult closes
                                         ' it.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             loBoxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             loBox.DialogResult = DialogResult.OK
                                         Next
                                     End Sub
            loTimer.Start()
            Try
                poAction()
            Catch ex As Exception
                ' An exception from the action is rethrown with the texts of every box shown
                ' before it, so the cause is visible.
                Throw New Exception(String.Join(" | ", loBoxes), ex)
            End Try
        End Using
        ' Runs after the timer is disposed; any box that was shown, even if the action went on,
        ' fails the test with its text listed.
        Assert.Empty(loBoxes)
    End Sub

    Private Shared Sub InProgram(pcProgram As String, poAction As Action(Of R_FormBase))
        ' Logs on again for each screen, so every test starts from a fresh session.
        Login.R_Logon(GSIFrontFixture.COMPANY, "admin", "admin123")
        NoBoxes(Sub()
                    Using loMain As New MainForm
                        loMain.Show()
                        Application.DoEvents()
                        ' Single fails the test if the program is missing from admin's list or
                        ' listed twice.
                        Dim loItem = loMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = pcProgram)
                        Dim loForm = loMain.R_OpenProgram(CType(loItem.Tag, ProgramDTO))
                        ' Lets the opened screen finish loading before the action reads its
                        ' controls.
                        Application.DoEvents()
                        poAction(loForm)
                        loForm.Close()
                    End Using
                End Sub)
    End Sub

    ''' <summary>Shows poForm as the pop-up of an owner screen with poParameter, as R_PopUp does.</summary>
    Private Shared Sub AsPopUp(poForm As R_FormBase, poParameter As Object, poAction As Action)
        Login.R_Logon(GSIFrontFixture.COMPANY, "admin", "admin123")
        NoBoxes(Sub()
                    Using loOwner As New R_FormBase
                        ' Set before Show so the screen finds its parameter when it loads, as it
                        ' would when opened as a pop-up.
                        GetType(R_FormBase).GetField("_Parameter", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(poForm, poParameter)
                        loOwner.Show()
                        poForm.Show(loOwner)
                        Application.DoEvents()
                        poAction()
                        poForm.Close()
                    End Using
                End Sub)
    End Sub

    Private Shared Function Member(Of T)(poForm As Form, pcName As String) As T
        ' Looks up a property rather than a field because VB exposes WithEvents controls as
        ' properties; a wrong name gives Nothing and a NullReferenceException.
        Return CType(poForm.GetType().GetProperty(pcName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(poForm), T)
    End Function

    Private Shared Function Column(poForm As Form, pcGrid As String, pcColumn As String) As String()
        ' Convert.ToString turns Nothing into "", so empty cells compare as empty strings.
        Return Member(Of R_RadGridView)(poForm, pcGrid).Rows.Cast(Of Object).Select(Function(r) Convert.ToString(r.Cells(pcColumn).Value)).ToArray()
    End Function

    ''' <summary>Types into a box and leaves it.</summary>
    Private Shared Sub Leave(poForm As Form, pcBox As String, pcText As String)
        Dim loBox = Member(Of Control)(poForm, pcBox)
        loBox.Text = pcText
        ' Raises LostFocus directly, since a test window may never hold focus and the screen
        ' validates on leaving the box.
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loBox, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Sub Click(poForm As Form, pcButton As String)
        ' PerformClick does nothing when the button is disabled or hidden, so a later assertion
        ' shows the missed click.
        Member(Of Button)(poForm, pcButton).PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub GSI00100_ListsTheAuditLogByFilters_AndOneRecordWhenOpenedWithAParameter()
        InProgram("GSI00100", Sub(loForm)
            Assert.Equal({"GSM", "ORG"}, Member(Of RadCheckedDropDownList)(loForm, "cmbGroup").Items.Select(Function(x) CStr(x.Value)))
            ' The action list stays disabled until its check box is ticked.
            Assert.False(Member(Of Control)(loForm, "cmbAction").Enabled)
            Click(loForm, "btnView")
            Assert.Equal({"Q0001", "Q0002"}, Column(loForm, "gvResult", "CRECID"))

            Member(Of CheckBox)(loForm, "cbAction").Checked = True
            ' Only the delete action is ticked, so the department row is the one left.
            Member(Of RadCheckedDropDownList)(loForm, "cmbAction").Items.Single(Function(x) CStr(x.Value) = "D").Checked = True
            Click(loForm, "btnView")
            Assert.Equal({"Department Name"}, Column(loForm, "gvResult", "CFIELD_NAME"))
        End Sub)

        Using loForm As New GSI00100Front.GSI00100
            AsPopUp(loForm, New GSI00100Front.GSI00100StreamingServiceRef.ParameterDTO With {.CCOMPANY_ID = "GSQ", .CTABLE_ID = "GSM_PRODUCT", .CPK_FILTER = "GSQ|Q1"},
                    Sub()
                        ' Opened with a parameter, the screen locks its filters and lists only
                        ' that record.
                        Assert.False(Member(Of Control)(loForm, "grpBoxFilter").Enabled)
                        Assert.Equal({"Fine sand"}, Column(loForm, "gvResult", "CNEW_VALUE"))
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub GSI00200_ListsTheChangesOfAProgram_AndAsPopUpByProgramOrByKeyValues()
        InProgram("GSI00200", Sub(loForm)
            Assert.Contains("GS", Member(Of BindingSource)(loForm, "BsModule").Cast(Of GSI00200Common.GSI00200StreamingDTO).Select(Function(x) x.cCodeModule))
            ' a program id that is not on the list is marked with the screen's message
            Leave(loForm, "txtProgramId", "ZZZ")
            ' The error is set on the description box, not on the id box typed into.
            Assert.Equal("Program not found.", Member(Of ErrorProvider)(loForm, "ErrorProvider").GetError(Member(Of Control)(loForm, "txtProgramdesc")))
            Leave(loForm, "txtProgramId", "GSM04300")
            Assert.Equal("", Member(Of ErrorProvider)(loForm, "ErrorProvider").GetError(Member(Of Control)(loForm, "txtProgramdesc")))
            ' A valid id fills in the program's description.
            Assert.NotEmpty(Member(Of Control)(loForm, "txtProgramdesc").Text)
            ' the date range typed into its empty pickers, each taken on Enter
            TypeKeys(Member(Of Control)(loForm, "DtpForm"), #2026-03-01#.ToShortDateString() & vbCr)
            TypeKeys(Member(Of Control)(loForm, "DtpTo"), #2026-03-31#.ToShortDateString() & vbCr)
            Click(loForm, "BtnRefresh")
            ' Zip joins the three columns row by row into "field old new"; the range holds both
            ' seeded changes, but the program id leaves only the product edit.
            Assert.Equal({"CPRODUCT_NAME Sand Fine sand"}, Column(loForm, "GvGridGSI00200", "cField_Name").Zip(Column(loForm, "GvGridGSI00200", "cOldValue"), Function(a, b) a & " " & b) _
                                                             .Zip(Column(loForm, "GvGridGSI00200", "cNewValue"), Function(a, b) a & " " & b))
            ' An end date before the edit empties the list.
            TypeKeys(Member(Of Control)(loForm, "DtpTo"), #2026-03-01#.ToShortDateString() & vbCr)
            Click(loForm, "BtnRefresh")
            Assert.Empty(Column(loForm, "GvGridGSI00200", "cField_Name"))
        End Sub)

        Using loForm As New GSI00200Front.GSI00200
            ' Opened by program id, the pop-up lists only GSM00500's delete.
            AsPopUp(loForm, New GSI00200Front.GSI00200ServiceRef.GSI00200DTO With {._cCompanyId = "GSQ", ._cProgramId = "GSM00500", ._iMode = 1},
                    Sub() Assert.Equal({"D"}, Column(loForm, "GvGridGSI00200", "cActionFlag")))
        End Using
        Using loForm As New GSI00200Front.GSI00200
            ' Opened by key values, it finds the product row by its reference Q1.
            AsPopUp(loForm, New GSI00200Front.GSI00200ServiceRef.GSI00200DTO With {._cCompanyId = "GSQ", ._cKeyValue1 = "GSQ", ._cKeyValue2 = "Q1"},
                    Sub() Assert.Equal({"Q1"}, Column(loForm, "GvGridGSI00200", "cReference1")))
        End Using
    End Sub

    <Fact>
    Public Sub GSI01100_ListsTheApprovalsOfAModule_AndGSI0110002ThoseOfOneReference()
        InProgram("GSI01100", Sub(loForm)
            ' Only BPM is listed, since GSQ has approvals for no other log group.
            Assert.Equal({"BPM"}, Member(Of BindingSource)(loForm, "bsModuleCombobox").Cast(Of GSI01100Common.GSI01100ComboboxDTO).Select(Function(x) x.cCode))
            ' the date range typed into its empty pickers: from the day of the second approval
            TypeKeys(Member(Of Control)(loForm, "dtpFromModule"), #2026-03-03#.ToShortDateString() & vbCr)
            TypeKeys(Member(Of Control)(loForm, "dtpToModule"), #2026-03-31#.ToShortDateString() & vbCr)
            Click(loForm, "btnRefresh")
            Assert.Equal({"QP2"}, Column(loForm, "gvLogModule", "cReference_No"))
            ' The box is set without Leave; btnRefresh reads it, and no approval belongs to that
            ' user.
            Member(Of Control)(loForm, "txtUserCode").Text = "nobody"
            Click(loForm, "btnRefresh")
            Assert.Empty(Column(loForm, "gvLogModule", "cReference_No"))
        End Sub)

        Using loForm As New GSI01100Front.GSI0110002
            ' The approval's note appears in the reason column.
            AsPopUp(loForm, New GSI01100Front.GSI01100ServiceRef.GSI01100DTO With {._cCompanyId = "GSQ", ._cReferenceNo = "QP2"},
                    Sub() Assert.Equal({"fine"}, Column(loForm, "gvLogReference", "cReason_Desc")))
        End Using
    End Sub

    <Fact>
    Public Sub GSI00200_and_GSI01100_delete_no_row_and_ask_nothing_on_the_Delete_key()
        ' neither screen deletes: a row clicked and the Delete key pressed stays listed and stored, without a question
        InProgram("GSI00200", Sub(loForm)
            TypeKeys(Member(Of Control)(loForm, "DtpForm"), #2026-03-01#.ToShortDateString() & vbCr)
            TypeKeys(Member(Of Control)(loForm, "DtpTo"), #2026-03-31#.ToShortDateString() & vbCr)
            Click(loForm, "BtnRefresh")
            ClickRow(Member(Of R_RadGridView)(loForm, "GvGridGSI00200"), 0, "cField_Name")
            Press(Member(Of R_RadGridView)(loForm, "GvGridGSI00200"), Keys.Delete)
            ' Both changes are still listed, in their seeded order.
            Assert.Equal({"CPRODUCT_NAME", "CDEPT_NAME"}, Column(loForm, "GvGridGSI00200", "cField_Name"))
        End Sub)
        InProgram("GSI01100", Sub(loForm)
            TypeKeys(Member(Of Control)(loForm, "dtpFromModule"), #2026-03-01#.ToShortDateString() & vbCr)
            TypeKeys(Member(Of Control)(loForm, "dtpToModule"), #2026-03-31#.ToShortDateString() & vbCr)
            Click(loForm, "btnRefresh")
            ClickRow(Member(Of R_RadGridView)(loForm, "gvLogModule"), 0, "cReference_No")
            Press(Member(Of R_RadGridView)(loForm, "gvLogModule"), Keys.Delete)
            ' Both approvals stay listed after the Delete key.
            Assert.Equal({"QP1", "QP2"}, Column(loForm, "gvLogModule", "cReference_No"))
        End Sub)
        ' A single query returns both counts as "audit approval", so "2 2" shows that neither
        ' table lost a row.
        Assert.Equal("2 2", CStr(New R_Db().SqlExecQuery("SELECT CONCAT((SELECT COUNT(*) FROM GST_AUDIT_LOG WHERE CCOMPANY_ID = 'GSQ'), ' ', (SELECT COUNT(*) FROM GST_ACTIVITY_APPROVAL_LOG WHERE CCOMPANY_ID = 'GSQ'))").Rows(0)(0)))
    End Sub
End Class
