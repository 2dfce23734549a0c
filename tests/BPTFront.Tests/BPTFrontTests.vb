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
''' BPF with its own licence row, admin on property BPF01 (a copy of the seed's TWR01) and the requests of the tests.
''' </summary>
Public Class BPTFrontFixture
    Implements IDisposable

    ''' <summary>
    ''' This is the logon company of every screen test. All setup rows are keyed to it or to its
    ''' properties, so Cleanup can remove them.
    ''' </summary>
    Public Const COMPANY As String = "BPF"
    Private Const BASE_ADDRESS As String = "127.0.0.1:8097/"
    ''' <summary>
    ''' The host started last in the constructor. Dispose kills it only when it is still running.
    ''' </summary>
    Private ReadOnly _Process As Process
    ''' <summary>
    ''' These are the tables that CopyProperty and DeleteProperty touch by CPROPERTY_ID. The BPT_
    ''' tables hold requests and their work items, and CopyProperty skips them unless plRequests is
    ''' set.
    ''' </summary>
    Private Shared ReadOnly _Tables As String() = {"BPM_PROPERTY", "BPM_PROPERTY_USER", "BPM_TENANT", "BPM_TENANT_PROPERTY", "GSM_TRANSACTION_CODE",
                                                  "GSM_TRANSACTION_NUMBER", "BPM_TERM_CONDITION", "BPT_TRANSACTION_HD", "BPT_TRANSACTION_DT"}

    ''' <summary>
    ''' Order of setup: the client start, then Cleanup so an aborted run leaves nothing behind, then
    ''' the company, user and licence rows, then the property copy trimmed to the seed's request,
    ''' then the test requests, and the host last.
    ''' </summary>
    Public Sub New()
        ' The folder of the test assembly, from which StartHost is given the host to run.
        Dim lcBin As String = Path.GetDirectoryName(GetType(BPTFrontFixture).Assembly.Location)
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        Cleanup()
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('BPF', 'BPT screens', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('BPF', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('BPF', 'CONCURRENT USER', 5, 30)")
        ' Property BPF01 of company BPF: a copy of the seed's TWR01 rows.
        CopyProperty("TWR01", "BPF01", True)
        ' Only the BPT seed's own request; other seeds add more requests to TWR01.
        Execute("DELETE FROM BPT_TRANSACTION_DT WHERE CPROPERTY_ID = 'BPF01' AND CREFERENCE_NO <> 'WP2024010001';" &
                "DELETE FROM BPT_TRANSACTION_HD WHERE CPROPERTY_ID = 'BPF01' AND CREFERENCE_NO <> 'WP2024010001'")
        ' Codes by screen: 110010 BPT00100 (WP), 110020 BPT00200 (FG), 110030 BPT00300 (RG),
        ' 110040 BPT00400 (OT). Rows ending -T1 have a tenant as CCREATE_BY. Rows ending -O1 have
        ' schedules already over. Other drafts are scheduled far ahead. The final UPDATE fills
        ' vendor and terms on the WP- rows and FG-1, which the cancelled-add test reads back.
        Execute("INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CPIC_NAME, CPHONE_NO," &
                " CTRANSACTION_STATUS, CWORKING_STATUS, CWORK_SCH_DATE_FROM, CWORK_SCH_DATE_TO, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO, CVENDOR_NAME, CCREATE_BY)" &
                " VALUES ('BPF01', '110030', 'RG-1', '20240201', 'T002', 'OFFICE', 'Budi', '0812', '01', '', '20240203', '20240203', '08:00', '10:00', 'PT Angkut', 'admin')," &
                " ('BPF01', '110040', 'OT-1', '20240205', 'T001', 'KIOSK', 'Cici', '0813', '01', '', '20240206', '20240206', '18:00', '21:00', '', 'admin')," &
                " ('BPF01', '110040', 'OT-2', '20240207', 'T001', 'KIOSK', 'Dedi', '0814', '01', '', '20240208', '20240208', '18:00', '21:00', '', 'admin')," &
                " ('BPF01', '110040', 'OT-3', '20240201', 'T001', 'KIOSK', 'Eka', '0821', '00', '', '20240202', '20240202', '18:00', '21:00', '', 'admin')," &
                " ('BPF01', '110010', 'WP-A1', '20231201', 'T002', 'OFFICE', 'Lina', '0822', '01', '', '20991230', '20991231', '08:00', '17:00', 'PT Las', 'admin')," &
                " ('BPF01', '110010', 'WP-T1', '20231201', 'T001', 'KIOSK', 'Nina', '0824', '00', '', '20991230', '20991231', '08:00', '17:00', 'PT Las', 'T001')," &
                " ('BPF01', '110020', 'FG-T1', '20231201', 'T002', 'OFFICE', 'Oki', '0825', '00', '', '20991230', '20991231', '08:00', '17:00', 'PT Box', 'T002')," &
                " ('BPF01', '110040', 'OT-T1', '20240101', 'T001', 'KIOSK', 'Putri', '0826', '00', '', '20991230', '20991230', '18:00', '21:00', '', 'T001')," &
                " ('BPF01', '110010', 'WP-R1', '20231201', 'T002', 'OFFICE', 'Rudi', '0827', '01', '', '20991230', '20991231', '08:00', '17:00', 'PT Las', 'admin')," &
                " ('BPF01', '110020', 'FG-3', '20231201', 'T002', 'OFFICE', 'Sari', '0828', '01', '', '20991230', '20991231', '08:00', '17:00', 'PT Box', 'admin')," &
                " ('BPF01', '110020', 'FG-O1', '20231201', 'T002', 'OFFICE', 'Umar', '0829', '00', '', '20231202', '20231203', '08:00', '17:00', 'PT Box', 'admin')," &
                " ('BPF01', '110040', 'OT-O1', '20231201', 'T001', 'KIOSK', 'Vina', '0830', '00', '', '20231202', '20231202', '18:00', '21:00', '', 'admin')," &
                " ('BPF01', '110020', 'FG-2', '20231201', 'T002', 'OFFICE', 'Mira', '0823', '01', '01', '20991230', '20991231', '08:00', '17:00', 'PT Box', 'admin')," &
                " ('BPF01', '110010', 'WP-E1', '20231201', 'T001', 'KIOSK', 'Eko', '0815', '00', '', '20991230', '20991231', '08:00', '17:00', 'PT Las', 'admin')," &
                " ('BPF01', '110010', 'WP-S1', '20231201', 'T002', 'OFFICE', 'Fani', '0816', '00', '', '20991230', '20991231', '08:00', '17:00', 'PT Cat', 'admin')," &
                " ('BPF01', '110020', 'FG-1', '20231201', 'T002', 'OFFICE', 'Gita', '0818', '00', '', '20991230', '20991231', '08:00', '17:00', 'PT Box', 'admin');" &
                "INSERT INTO BPT_TRANSACTION_DT (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, ISEQ_NO, CREFERENCE_DATE, CWORK_ITEM_LIST, IQTY, CDESCRIPTION, CWORKING_STATUS)" &
                " VALUES ('BPF01', '110030', 'RG-1', 1, '20240201', 'Desk', 3, 'Office desks', ''), ('BPF01', '110010', 'WP-E1', 1, '20231201', 'Welding', 1, '', ''), ('BPF01', '110020', 'FG-1', 1, '20231201', 'Boxes', 5, '', ''), ('BPF01', '110020', 'FG-2', 1, '20231201', 'Crates', 2, '', '02');" &
                "UPDATE BPT_TRANSACTION_HD SET CVENDOR_PIC = 'Gani', CVENDOR_PHONE_NO = '0817', CTERMCONDITION = 'Keep clear.' WHERE CREFERENCE_NO LIKE 'WP-%' OR CREFERENCE_NO = 'FG-1'")
        ' The host is started only after every row above exists.
        _Process = StartHost(lcBin, "BPTFrontHost", BASE_ADDRESS)
    End Sub

    ''' <summary>
    ''' Also clears the company's locks and resets admin's failed-login columns, so an earlier run's
    ''' logons cannot block the logon that each Open performs. Property BPF01 goes last through
    ''' DeleteProperty.
    ''' </summary>
    Public Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'BPF'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'BPF';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'BPF'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'BPF';" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
        DeleteProperty("BPF01")
    End Sub

    ''' <summary>Copies property pcFrom's rows (its requests too where plRequests) as property pcTo of company BPF.</summary>
    Friend Shared Sub CopyProperty(pcFrom As String, pcTo As String, plRequests As Boolean)
        ' With plRequests all nine tables are copied. Without it the BPT_ tables are skipped,
        ' leaving a property with no requests.
        For Each lcTable As String In _Tables.Where(Function(t) plRequests OrElse Not t.StartsWith("BPT_"))
            ' Each batch runs on a fresh connection (see Scalar), and a temporary table lives only
            ' on its connection, so T is created, filled, renamed, copied back and dropped within
            ' one batch. Copying through T takes every column without naming them. BPM_PROPERTY
            ' and BPM_PROPERTY_USER also get company BPF.
            Execute("CREATE TEMPORARY TABLE T AS SELECT * FROM " & lcTable & " WHERE CPROPERTY_ID = '" & pcFrom & "';" &
                    "UPDATE T SET CPROPERTY_ID = '" & pcTo & "'" & If(lcTable.StartsWith("BPM_PROPERTY"), ", CCOMPANY_ID = 'BPF'", "") & ";" &
                    "INSERT INTO " & lcTable & " SELECT * FROM T; DROP TEMPORARY TABLE T")
        Next
    End Sub

    ''' <summary>
    ''' Deletes the property's rows from every table in _Tables. Cleanup uses it, and so does each
    ''' test's Finally that made BPF00.
    ''' </summary>
    Friend Shared Sub DeleteProperty(pcProperty As String)
        For Each lcTable As String In _Tables
            Execute("DELETE FROM " & lcTable & " WHERE CPROPERTY_ID = '" & pcProperty & "'")
        Next
    End Sub

    ''' <summary>
    ''' The host is killed before Cleanup, so it stops while its rows still exist.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Opens a new connection for each call. ExecuteScalar returns the first column of the first
    ''' row of the first result, or Nothing when there is none. The password is taken from
    ''' DB_PASSWORD when it is set.
    ''' </summary>
    Public Shared Function Scalar(pcQuery As String) As Object
        Using loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                           If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
            loConn.Open()
            Return New MySqlCommand(pcQuery, loConn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Runs a batch for its effect and discards any result.
    ''' </summary>
    Public Shared Sub Execute(pcQuery As String)
        Scalar(pcQuery)
    End Sub
End Class

''' <summary>
''' All classes in collection "BPTFront" share one fixture, so one host and one set of rows. xUnit
''' runs the tests of a collection one at a time, which the shared rows and the counts of Locks
''' depend on.
''' </summary>
<CollectionDefinition("BPTFront")>
Public Class BPTFrontCollection
    Implements ICollectionFixture(Of BPTFrontFixture)
End Class

''' <summary>
''' xUnit makes a new instance for each test, so _Boxes, _Seen and the timer start fresh each time.
''' </summary>
<Collection("BPTFront")>
Public Class BPTFrontTests
    Implements IDisposable
    ''' <summary>
    ''' The texts of every message box seen in the test, in order. Tests assert the whole list or
    ''' clear it after an expected refusal.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>
    ''' The result given to the next message boxes. WithBoxes sets it and puts it back to OK.
    ''' </summary>
    Private _Answer As DialogResult = DialogResult.OK
    Private _PopUp As Action(Of Form)
    ''' <summary>
    ''' Add returns False for a form already handled. A box whose result was set but that is still
    ''' open on the next tick is therefore neither recorded nor answered twice.
    ''' </summary>
    Private ReadOnly _Seen As New HashSet(Of Form)
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread's message loop, and a modal dialog runs that loop
    ''' too. Boxes shown inside a click are therefore answered while the click is still waiting in
    ''' ShowDialog.
    ''' </summary>
    Private WithEvents _Timer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
    End Sub

    ''' <summary>Answers each message box with the current answer, keeping its text; another modal form goes to the current pop-up action, or is cancelled.</summary>
    Private Sub Answer(sender As Object, e As EventArgs) Handles _Timer.Tick
        ' ToList takes a copy first, because answering a form closes it and changes
        ' Application.OpenForms while the list is being walked. Message boxes are recognised by
        ' their type name.
        For Each loForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) (f.Modal OrElse f.GetType().Name = "MessageBoxForm") AndAlso _Seen.Add(f)).ToList()
            If loForm.GetType().Name = "MessageBoxForm" Then
                ' The text is read by reflection from the box's non-public msgbox_text field.
                _Boxes.Add(CStr(loForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loForm)))
                ' Setting DialogResult on a form shown modally closes it and makes ShowDialog
                ' return that result to the code that showed the box.
                loForm.DialogResult = _Answer
            ElseIf _PopUp IsNot Nothing Then
                _PopUp(loForm)
            Else
                ' Other modal forms are cancelled when no pop-up action is set, so an unexpected
                ' dialog cannot hold the test.
                loForm.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>Runs poAction answering message boxes with peAnswer and pop-ups through poPopUp; outside it boxes are answered OK.</summary>
    Private Sub WithBoxes(peAnswer As DialogResult, poAction As Action, Optional poPopUp As Action(Of Form) = Nothing)
        ' The answer and pop-up action are restored in Finally, so a failing action cannot leave
        ' Yes, No or a lookup action active for the steps after it.
        _Answer = peAnswer
        _PopUp = poPopUp
        Try
            poAction()
        Finally
            _Answer = DialogResult.OK
            _PopUp = Nothing
        End Try
    End Sub

    ''' <summary>The program's form, created and shown as the client's program list does.</summary>
    Private Shared Function Open(pcProgram As String) As R_FormBase
        ' Each Open logs on again, so a form opened after another is closed still has a session.
        Login.R_Logon(BPTFrontFixture.COMPANY, "admin", "admin123")
        Dim loForm As R_FormBase = New MainForm().R_OpenProgram(New ProgramDTO With {.CPROGRAM_ID = pcProgram, .CPROGRAM_NAME = pcProgram})
        ' DoEvents lets the messages posted while the program opens run before the caller reads
        ' its controls.
        Application.DoEvents()
        Return loForm
    End Function

    ''' <summary>
    ''' VB exposes WithEvents controls as properties over a hidden field, so the property is tried
    ''' first, then a field of that name. A name that is neither makes GetField return Nothing and
    ''' the call fails there.
    ''' </summary>
    Private Shared Function Ctl(poForm As Object, pcName As String) As Object
        Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim loProp As PropertyInfo = poForm.GetType().GetProperty(pcName, leFlags)
        Return If(loProp IsNot Nothing, loProp.GetValue(poForm, Nothing), poForm.GetType().GetField(pcName, leFlags).GetValue(poForm))
    End Function

    Private Shared Function Status(pcRefNo As String) As String
        ' Matches on the reference number alone, across properties and codes, and returns the
        ' first row's status.
        Return CStr(BPTFrontFixture.Scalar("SELECT CTRANSACTION_STATUS FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = '" & pcRefNo & "'"))
    End Function

    <Fact>
    Public Sub BPT00100_lists_the_property_requests_and_shows_one_with_its_work_items()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Open("BPT00100")
                Dim loList = CType(Ctl(loForm, "gvList"), R_RadGridView)
                Assert.Equal("BPF01", CStr(Ctl(loForm, "cmbProperty").SelectedValue))
                ' The seed's request must be among the list rows of BPF01, the property chosen by
                ' default.
                Assert.Contains("WP2024010001", loList.Rows.Select(Function(r) CStr(r.Cells("_CREFERENCE_NO").Value)))
                Dim loEntity = CType(Ctl(loForm, "bsForm"), BindingSource).Current
                Assert.Equal("WP2024010001 Andi", loEntity._CREFERENCE_NO & " " & loEntity._CPIC_NAME)
                ' the record buttons that the designer gives no resource id show the framework's captions
                Assert.Equal({"Add", "Edit", "Delete", "Save", "Cancel"}, {"btnAdd", "btnEdit", "btnDelete", "btnSave", "R_Cancel1"}.Select(Function(c) CStr(Ctl(loForm, c).Text)))
                Assert.Equal({"Ceiling repair", "Painting"}, CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) CStr(r.Cells("_CWORK_ITEM_LIST").Value)))
            End Using
        End Sub)
        ' Opening and reading the screen must raise no message box at all.
        Assert.Empty(_Boxes)
    End Sub

    <Fact>
    Public Sub BPT_BPM_and_BPI_screens_open_their_page_views_on_the_designers_default_page()
        WithBoxes(DialogResult.OK, Sub()
            ' Each entry is "program pageview", split on the space. The entry is put into both
            ' sides of the compare, so a failure shows which screen differs.
            For Each lcView In {"BPT00100 pv", "BPT00200 pv", "BPT00400 pv", "BPM00100 pvProperty", "BPM00200 pvTenantProfile", "BPI00200 pv"}
                Using loForm = Open(lcView.Split(" "c)(0))
                    Dim loPages = CType(Ctl(loForm, lcView.Split(" "c)(1)), R_RadPageView)
                    Assert.Equal(lcView & " " & loPages.DefaultPage.Name, lcView & " " & loPages.SelectedPage.Name)
                End Using
            Next
        End Sub)
    End Sub

    ''' <summary>
    ''' Raises Click through the protected Control.OnClick, as a user's click would. This works on
    ''' any control, without the Enabled check that PerformClick makes. DoEvents then runs what the
    ''' click posted.
    ''' </summary>
    Private Shared Sub Click(poButton As Object)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(poButton, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Hands the typed values to the record, as leaving each field does.</summary>
    Private Shared Sub Written(ParamArray poControls() As Control)
        For Each loBinding As Binding In poControls.SelectMany(Function(c) c.DataBindings.Cast(Of Binding))
            loBinding.WriteValue()
        Next
    End Sub

    ''' <summary>In a lookup, puts the row whose pcField is pcCode in front and presses OK.</summary>
    Private Shared Function Pick(pcField As String, pcCode As String) As Action(Of Form)
        Return Sub(poPopUp)
                   ' Single requires exactly one R_ReturnLookUpAndFind among the pop-up's direct
                   ' controls.
                   Dim loReturn = poPopUp.Controls.OfType(Of R_ReturnLookUpAndFind)().Single()
                   loReturn.R_BindingSource.Position = loReturn.R_BindingSource.List.Cast(Of Object).ToList().FindIndex(Function(r) CStr(CallByName(r, pcField, CallType.Get)) = pcCode)
                   loReturn.R_OKButton.PerformClick()
               End Sub
    End Function

    ''' <summary>Types pcText into the current row's cell of pcColumn through the cell's editor, as the user does.</summary>
    Private Shared Sub Type(poGrid As R_RadGridView, pcColumn As String, pcText As String)
        ' BeginEdit opens the editor on the current row and column. EndEdit commits the editor's
        ' text through the grid's own parsing, unlike Edit, which sets Cell.Value directly.
        poGrid.CurrentColumn = poGrid.Columns(pcColumn)
        poGrid.BeginEdit()
        poGrid.GridControl.EditingControl.Text = pcText
        poGrid.EndEdit()
    End Sub

    ''' <summary>The start time that AddRequest's add showed and left as it was.</summary>
    Private _TimeShown As String

    ''' <summary>
    ''' Adds a request on the screen as the user does: property, tenant (the screen's lookup) and unit (BIMASAKTI_LookUp),
    ''' a first save without PIC refused with the screen's message, then the rest typed and the work items (one unless given); returns the number.
    ''' </summary>
    Private Function AddRequest(poForm As R_FormBase, pcPicError As String, Optional pcProperty As String = "BPF01", Optional paItems As String() = Nothing) As String
        ' This local Ctl shadows the shared one. It searches the whole control tree by name, and
        ' Single requires the name to be unique.
        Dim Ctl = Function(pcName As String) CObj(poForm.Controls.Find(pcName, True).Single())
        Ctl("pv").SelectedPage = Ctl("pvDetail")
        Click(Ctl("btnAdd"))
        ' The selection is cleared first, so setting the property still changes the selection even
        ' when the same value was already selected.
        Ctl("cmbPropertyDetail").SelectedIndex = -1
        Ctl("cmbPropertyDetail").SelectedValue = pcProperty
        WithBoxes(DialogResult.OK, Sub() Click(Ctl("btnLookupTenant")), Pick("_CTENANT_ID", "T001"))
        WithBoxes(DialogResult.OK, Sub() Click(Ctl("btnLookupUnit")), Pick("CUNIT_TYPE", "SHOP"))
        ' One joined string proves that both lookups filled tenant name, unit, building and floor.
        Assert.Equal("PT Kopi Pagi Shop Tower A Floor 1", String.Join(" ", {"txtTenant", "txtUnit", "txtBuilding", "txtFloor"}.Select(Function(c) Ctl(c).Text)))
        ' dates and the end time typed into their pickers, each taken on Enter; the start time left as the add shows it
        For Each lcName In {"dtpReferenceDate", "dtpWorkSchDateFrom", "dtpWorkSchDateTo"}
            ' Tomorrow's date is typed in the current culture's short date pattern, and the
            ' carriage return ends the entry.
            TypeKeys(Ctl(lcName), Today.AddDays(1).ToShortDateString() & vbCr)
        Next
        _TimeShown = Format(Ctl("dtpWorkSchTimeFrom").Value, "HH:mm")
        TypeKeys(Ctl("dtpWorkSchTimeTo"), "17:00" & vbCr)
        Ctl("txtPhoneNo").Text = "0819"
        Ctl("txtVendorName").Text = "PT Rapi"
        Ctl("txtVendorPIC").Text = "Hadi"
        Ctl("txtVendorPhoneNo").Text = "0820"
        ' Writes every control in pvDetail and each of their direct children, two levels deep. The
        ' start time is left out so the record keeps the value the add set.
        Written(poForm.Controls.Find("pvDetail", True).Single().Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).Where(Function(c) c.Name <> "dtpWorkSchTimeFrom").ToArray())
        WithBoxes(DialogResult.OK, Sub() Click(Ctl("btnSave")))
        Assert.Contains(pcPicError, String.Join("|", _Boxes))
        _Boxes.Clear()
        Ctl("txtPICName").Text = "Indra"
        Written(Ctl("txtPICName"))
        Dim loDetail = CType(Ctl("gvDetail"), R_RadGridView)
        Dim llTerms As Boolean = Ctl("txtTermCondition").Enabled
        For Each lcItem In If(paItems, {"Partition"})
            loDetail.AddNewRow()
            Type(loDetail, "_CWORK_ITEM_LIST", lcItem)
            ' The quantity is typed only where the grid has an _IQTY column.
            If loDetail.Columns.Contains("_IQTY") Then Type(loDetail, "_IQTY", "4")
        Next
        ' the rows leave the boxes as the add set them: the proposed number locked, the terms as the property allows
        Assert.Equal("False " & llTerms, Ctl("txtReferenceNo").Enabled & " " & Ctl("txtTermCondition").Enabled)
        ' The proposed number is read before the save, and callers check that it is the number
        ' stored.
        Dim lcRefNo As String = Ctl("txtReferenceNo").Text
        WithBoxes(DialogResult.OK, Sub() Click(Ctl("btnSave")))
        Return lcRefNo
    End Function

    <Fact>
    Public Sub BPT00100_adds_a_numbered_request_with_default_terms_lookups_and_work_items_edits_then_deletes_it()
        Using loForm = Open("BPT00100")
            Dim lcRefNo As String = AddRequest(loForm, "PIC name is required.")
            Assert.Empty(_Boxes)
            ' The first number of the current month: "WP", then yyyyMM of today, then 0001.
            Assert.Equal("WP" & Format(Today, "yyyyMM") & "0001", lcRefNo)
            ' The trace of one CONCAT: status 00, tenant and unit from the lookups, the PIC typed
            ' after the refusal, the property's default terms, the start time as shown, the end
            ' time 17:00, then item 1 and the creating user.
            Assert.Equal("00 T001 SHOP Indra Work only within the approved hours; keep the corridor clear. " & _TimeShown & " 17:00 1 Partition admin",
                         BPTFrontFixture.Scalar("SELECT CONCAT(H.CTRANSACTION_STATUS, ' ', H.CTENANT_ID, ' ', H.CUNIT_TYPE, ' ', H.CPIC_NAME, ' ', H.CTERMCONDITION, ' ', H.CWORK_SCH_TIME_FROM, ' ', H.CWORK_SCH_TIME_TO, ' ', D.ISEQ_NO, ' ', D.CWORK_ITEM_LIST, ' ', H.CCREATE_BY)" &
                                                " FROM BPT_TRANSACTION_HD H JOIN BPT_TRANSACTION_DT D USING (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO) WHERE H.CTRANSACTION_CODE = '110010' AND H.CREFERENCE_NO = '" & lcRefNo & "'"))
            ' a work item added and the first one deleted: the one left keeps its text and is numbered 1
            Edit(loForm, "txtPICName", "Kiki", "Drilling")
            Assert.Equal("Kiki 1 Drilling", BPTFrontFixture.Scalar("SELECT CONCAT(H.CPIC_NAME, ' ', GROUP_CONCAT(D.ISEQ_NO, ' ', D.CWORK_ITEM_LIST)) FROM BPT_TRANSACTION_HD H" &
                                                                 " JOIN BPT_TRANSACTION_DT D USING (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO) WHERE H.CTRANSACTION_CODE = '110010' AND H.CREFERENCE_NO = '" & lcRefNo & "'"))
            ' The delete asks for confirmation, which is answered Yes.
            WithBoxes(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnDelete", True).Single()))
            Assert.Equal(0L, CLng(BPTFrontFixture.Scalar("SELECT COUNT(*) FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = '" & lcRefNo & "'")))
        End Using
        ' Two identical questions: the first from the work-item row deleted inside Edit, the
        ' second from the record delete.
        Assert.Equal({"Are you sure you want to delete this record?", "Are you sure you want to delete this record?"}, _Boxes)
        ' The edit and the delete leave no lock on the header table.
        Assert.Equal(0L, Locks())
    End Sub

    ''' <summary>Opens the program with request pcRefNo in front of its list, and goes to its detail page.</summary>
    Private Shared Function OpenAt(pcProgram As String, pcRefNo As String) As R_FormBase
        Dim loForm = Open(pcProgram)
        Dim loList = CType(Ctl(loForm, "gvList"), R_RadGridView)
        loList.CurrentRow = loList.Rows.Single(Function(r) CStr(r.Cells("_CREFERENCE_NO").Value) = pcRefNo)
        Assert.Equal(pcRefNo, CType(Ctl(loForm, "bsForm"), BindingSource).Current._CREFERENCE_NO)
        Ctl(loForm, "pv").SelectedPage = Ctl(loForm, "pvDetail")
        Return loForm
    End Function

    Private Shared Function Locks() As Long
        ' Counts the header-table lock rows of every user and company. The tests run one at a
        ' time, so this count is the screen's own.
        Return CLng(BPTFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'BPT_TRANSACTION_HD'"))
    End Function

    ''' <summary>Edits the request shown: Edit, the text of box pcBox typed, work item pcItem added before the first one is deleted, Save.</summary>
    Private Sub Edit(poForm As R_FormBase, pcBox As String, pcText As String, Optional pcItem As String = Nothing)
        ' The new item is added before the first row is deleted, so the grid never becomes empty.
        ' The item left is renumbered 1.
        Click(Ctl(poForm, "btnEdit"))
        Ctl(poForm, pcBox).Text = pcText
        Written(Ctl(poForm, pcBox))
        If pcItem IsNot Nothing Then
            Dim loDetail = CType(Ctl(poForm, "gvDetail"), R_RadGridView)
            loDetail.AddNewRow()
            loDetail.Rows.Last().Cells("_CWORK_ITEM_LIST").Value = pcItem
            loDetail.CurrentRow = loDetail.Rows(0)
            ' DeleteCurrentRow asks for confirmation, answered Yes, and its text is added to
            ' _Boxes.
            WithBoxes(DialogResult.Yes, Sub() Assert.True(loDetail.DeleteCurrentRow()))
        End If
        Click(Ctl(poForm, "btnSave"))
    End Sub

    <Fact>
    Public Sub BPT00100_edits_a_request_under_its_lock_keeping_its_work_items()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = OpenAt("BPT00100", "WP-E1")
                Click(Ctl(loForm, "btnEdit"))
                Assert.Equal(1L, Locks())
                Ctl(loForm, "txtPICName").Text = "Joko"
                Written(Ctl(loForm, "txtPICName"))
                Click(Ctl(loForm, "btnSave"))
            End Using
        End Sub)
        Assert.Empty(_Boxes)
        Assert.Equal(0L, Locks())
        ' The join shows the work item still stored under the edited header.
        Assert.Equal("Joko Welding", BPTFrontFixture.Scalar("SELECT CONCAT(H.CPIC_NAME, ' ', D.CWORK_ITEM_LIST) FROM BPT_TRANSACTION_HD H JOIN BPT_TRANSACTION_DT D USING (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO) WHERE H.CREFERENCE_NO = 'WP-E1'"))
    End Sub

    <Fact>
    Public Sub BPT00100_submits_a_draft_and_redrafts_it()
        WithBoxes(DialogResult.Yes, Sub()
            Using loForm = OpenAt("BPT00100", "WP-S1")
                ' a newer request comes in meanwhile: the refreshed list holds the submitted one a row further down, where it stays current
                BPTFrontFixture.Execute("INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CTRANSACTION_STATUS, CCREATE_BY)" &
                                        " VALUES ('BPF01', '110010', 'WP-N1', '20991231', 'T001', 'KIOSK', '00', 'admin')")
                Try
                    Click(Ctl(loForm, "btnSubmit"))
                Finally
                    ' The extra request is removed even when the submit fails.
                    BPTFrontFixture.Execute("DELETE FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = 'WP-N1'")
                End Try
                Assert.Equal("WP-S1 WP-S1", CType(Ctl(loForm, "gvList"), R_RadGridView).CurrentRow.Cells("_CREFERENCE_NO").Value & " " & CType(Ctl(loForm, "bsForm"), BindingSource).Current._CREFERENCE_NO)
            End Using
        End Sub)
        Assert.Equal("01", Status("WP-S1"))
        ' The confirmation question, then two Success boxes.
        Assert.Equal({"Submit this request?", "Success", "Success"}, _Boxes)
        WithBoxes(DialogResult.Yes, Sub()
            Using loForm = OpenAt("BPT00100", "WP-S1")
                ' A submitted request cannot be submitted again, so Submit is disabled.
                Assert.False(CType(Ctl(loForm, "btnSubmit"), Control).Enabled)
                Click(Ctl(loForm, "btnRedraft"))
            End Using
            ' a request that is a draft again is not redrafted twice: the back's message
            Using loForm = OpenAt("BPT00100", "WP-S1")
                ' The request is a draft again, and the refusal comes back as the last box.
                Click(Ctl(loForm, "btnRedraft"))
            End Using
        End Sub)
        Assert.Equal("00", Status("WP-S1"))
        Assert.Contains("Only a submitted request can be redrafted.", _Boxes.Last())
    End Sub

    <Fact>
    Public Sub BPT00200_adds_a_fit_out_goods_request_through_its_tenant_lookup_edits_then_deletes_it()
        Using loForm = Open("BPT00200")
            Dim lcRefNo As String = AddRequest(loForm, "PIC name is required.")
            Assert.Empty(_Boxes)
            Assert.Equal("FG" & Format(Today, "yyyyMM") & "0001", lcRefNo)
            ' On BPF01 the goods screen leaves the terms box disabled after the add.
            Assert.False(loForm.Controls.Find("txtTermCondition", True).Single().Enabled)
            ' only the goods typed for it (numbered 1), none of the request shown before the add
            Dim lcStored = "SELECT CONCAT(H.CTRANSACTION_STATUS, ' ', H.CTENANT_ID, ' ', H.CPIC_NAME, ' ', H.CTERMCONDITION, ' ', GROUP_CONCAT(CONCAT_WS(' ', D.ISEQ_NO, D.CWORK_ITEM_LIST, D.IQTY)))" &
                           " FROM BPT_TRANSACTION_HD H JOIN BPT_TRANSACTION_DT D USING (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO) WHERE H.CTRANSACTION_CODE = '110020' AND H.CREFERENCE_NO = '" & lcRefNo & "'"
            Assert.Equal("00 T001 Indra Goods move through the loading dock only. 1 Partition 4", BPTFrontFixture.Scalar(lcStored))
            Edit(loForm, "txtPICName", "Joko", "Crates")
            ' The item set through Cell.Value without a quantity is stored with quantity 0, and
            ' after the first row is deleted it is numbered 1.
            Assert.Equal("00 T001 Joko Goods move through the loading dock only. 1 Crates 0", BPTFrontFixture.Scalar(lcStored))
            Assert.Equal(0L, Locks())
            WithBoxes(DialogResult.Yes, Sub() Click(loForm.Controls.Find("btnDelete", True).Single()))
            Assert.Equal(0L, CLng(BPTFrontFixture.Scalar("SELECT COUNT(*) FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = '" & lcRefNo & "'")))
        End Using
    End Sub

    <Fact>
    Public Sub BPT00200_refuses_letters_in_a_goods_quantity_and_stays_usable_after_the_save()
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = OpenAt("BPT00200", "FG-1")
                Click(Ctl(loForm, "btnEdit"))
                Dim loDetail = CType(Ctl(loForm, "gvDetail"), R_RadGridView)
                loDetail.CurrentColumn = loDetail.Columns("_IQTY")
                ' the letter is refused, the number taken on leaving the cell
                loDetail.BeginEdit()
                ' The letter is refused and only 9 is kept.
                TypeKeys(loDetail.GridControl.EditingControl, "x9")
                loDetail.EndEdit()
                ' a minus sign alone is no number: the editor is still open at the save
                loDetail.BeginEdit()
                TypeKeys(loDetail.GridControl.EditingControl, "-")
                Click(Ctl(loForm, "btnSave"))
                Assert.True(CType(Ctl(loForm, "btnEdit"), Control).Enabled)
            End Using
        End Sub)
        Assert.Empty(_Boxes)
        ' The stored quantity is the 9 from the first edit.
        Assert.Equal(9L, CLng(BPTFrontFixture.Scalar("SELECT IQTY FROM BPT_TRANSACTION_DT WHERE CREFERENCE_NO = 'FG-1'")))
    End Sub

    <Fact>
    Public Sub BPT00100_and_BPT00200_store_a_first_request_with_two_work_items_in_a_window_that_showed_none()
        ' property BPF00, BPF01 without requests, comes first in the property list: each window opens on no request
        BPTFrontFixture.CopyProperty("BPF01", "BPF00", False)
        Try
            For Each lcProgram In {"BPT00100", "BPT00200"}
                Using loForm = Open(lcProgram)
                    ' BPF00 sorts before BPF01 and has no requests, so the window opens on an
                    ' empty list.
                    Assert.Equal(0, CType(Ctl(loForm, "gvList"), R_RadGridView).Rows.Count)
                    Dim lcRefNo As String = AddRequest(loForm, "PIC name is required.", "BPF00", {"Partition", "Door"})
                    Assert.Empty(_Boxes)
                    ' ORDER BY ISEQ_NO in GROUP_CONCAT gives the items in sequence: two items are
                    ' numbered 1 and 2.
                    Assert.Equal("1 Partition,2 Door", BPTFrontFixture.Scalar("SELECT GROUP_CONCAT(ISEQ_NO, ' ', CWORK_ITEM_LIST ORDER BY ISEQ_NO) FROM BPT_TRANSACTION_DT" &
                                                                          " WHERE CPROPERTY_ID = 'BPF00' AND CREFERENCE_NO = '" & lcRefNo & "'"))
                End Using
            Next
        Finally
            ' BPF00 is removed even when an assertion fails.
            BPTFrontFixture.DeleteProperty("BPF00")
        End Try
    End Sub

    <Fact>
    Public Sub BPT00100_and_BPT00200_are_usable_after_a_first_add_is_cancelled_with_a_work_item_row_open()
        ' property BPF00, BPF01 without requests, comes first in the property list: each window opens on no request
        BPTFrontFixture.CopyProperty("BPF01", "BPF00", False)
        Try
            For Each lcProgram In {"BPT00100", "BPT00200"}
                Using loForm = Open(lcProgram)
                    Ctl(loForm, "pv").SelectedPage = Ctl(loForm, "pvDetail")
                    Click(Ctl(loForm, "btnAdd"))
                    Dim loDetail = CType(Ctl(loForm, "gvDetail"), R_RadGridView)
                    loDetail.AddNewRow()
                    Type(loDetail, "_CWORK_ITEM_LIST", "Partition")
                    ' The add is cancelled while a work-item row is still being edited.
                    Click(Ctl(loForm, "R_Cancel1"))
                    ' no request shown, no work item left, and Add on
                    Assert.Equal(lcProgram & "  0 True", String.Join(" ", lcProgram, Ctl(loForm, "txtReferenceNo").Text, loDetail.Rows.Count, Ctl(loForm, "btnAdd").Enabled))
                End Using
            Next
        Finally
            BPTFrontFixture.DeleteProperty("BPF00")
        End Try
        Assert.Empty(_Boxes)
    End Sub

    <Fact>
    Public Sub BPT00100_and_BPT00200_store_a_request_on_a_property_without_terms_with_the_terms_typed_and_BPT00400_gives_it_empty_terms_to_type()
        ' property BPF00, BPF01 without requests and without terms
        BPTFrontFixture.CopyProperty("BPF01", "BPF00", False)
        ' Removing BPF00's terms rows leaves the add with nothing to propose.
        BPTFrontFixture.Execute("DELETE FROM BPM_TERM_CONDITION WHERE CPROPERTY_ID = 'BPF00'")
        Try
            For Each lcProgram In {"BPT00100", "BPT00200"}
                Using loForm = Open(lcProgram)
                    ' the save is refused for the empty terms, then they are typed
                    Dim lcRefNo As String = AddRequest(loForm, "PIC name is required.", "BPF00")
                    ' Inside AddRequest the second save is refused only for the missing terms.
                    ' That refusal is the only box left after the PIC refusal was cleared.
                    Assert.Equal({"PS008 - Terms and conditions are required."}, _Boxes)
                    _Boxes.Clear()
                    Dim loTerms = CType(Ctl(loForm, "txtTermCondition"), Control)
                    loTerms.Text = "No noise after 17:00."
                    Written(loTerms)
                    Click(Ctl(loForm, "btnSave"))
                    Assert.Empty(_Boxes)
                    Assert.Equal("No noise after 17:00.", BPTFrontFixture.Scalar("SELECT CTERMCONDITION FROM BPT_TRANSACTION_HD WHERE CPROPERTY_ID = 'BPF00' AND CREFERENCE_NO = '" & lcRefNo & "'"))
                    ' another add on the property, cancelled: the stored request shown again
                    Click(Ctl(loForm, "btnAdd"))
                    Ctl(loForm, "cmbPropertyDetail").SelectedValue = "BPF00"
                    Click(Ctl(loForm, "R_Cancel1"))
                    Assert.Empty(_Boxes)
                    Assert.Equal(lcRefNo & " No noise after 17:00.", Ctl(loForm, "txtReferenceNo").Text & " " & Ctl(loForm, "txtTermCondition").Text)
                End Using
            Next
            ' BPT00400: no overtime terms either, its add on the property gives empty terms to type
            Using loForm = Open("BPT00400")
                Click(Ctl(loForm, "btnAdd"))
                Ctl(loForm, "cmbPropertyDetail").SelectedValue = "BPF00"
                Assert.Empty(_Boxes)
                ' Empty text followed by " True": the overtime terms box is empty and open for
                ' typing.
                Assert.Equal(" True", Ctl(loForm, "txtTermCondition").Text & " " & Ctl(loForm, "txtTermCondition").Enabled)
            End Using
        Finally
            BPTFrontFixture.DeleteProperty("BPF00")
        End Try
    End Sub

    <Fact>
    Public Sub BPT00100_and_BPT00200_show_the_stored_request_again_after_an_add_on_another_property_is_cancelled()
        ' property BPF00, BPF01 with its requests, comes first in the property list; the number proposed in the add is BPF00's
        BPTFrontFixture.CopyProperty("BPF01", "BPF00", True)
        Try
            ' Each entry holds program, number, terms and work items. Split gives the program and
            ' number, and the whole entry is rebuilt from the screen to compare.
            For Each lcShown In {"BPT00100 WP-E1 Keep clear. Welding", "BPT00200 FG-1 Keep clear. Boxes"}
                Using loForm = OpenAt(lcShown.Split(" "c)(0), lcShown.Split(" "c)(1))
                    Click(Ctl(loForm, "btnAdd"))
                    ' The add is switched to BPF01, whose proposed number belongs to another
                    ' property, and then cancelled.
                    Ctl(loForm, "cmbPropertyDetail").SelectedValue = "BPF01"
                    Click(Ctl(loForm, "R_Cancel1"))
                    Assert.Equal(lcShown, String.Join(" ", {lcShown.Split(" "c)(0), Ctl(loForm, "txtReferenceNo").Text, Ctl(loForm, "txtTermCondition").Text}.Concat(
                                 CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) CStr(r.Cells("_CWORK_ITEM_LIST").Value)))))
                End Using
            Next
        Finally
            BPTFrontFixture.DeleteProperty("BPF00")
        End Try
        Assert.Empty(_Boxes)
    End Sub

    <Fact>
    Public Sub BPT00100_BPT00200_and_BPT00400_keep_a_stored_requests_dates_and_times_after_a_cancelled_add_and_store_them_unchanged_on_an_edit()
        ' a request of today on each screen, its work scheduled ahead
        BPTFrontFixture.Execute("INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CPIC_NAME, CPHONE_NO, CTRANSACTION_STATUS," &
                                " CWORKING_STATUS, CWORK_SCH_DATE_FROM, CWORK_SCH_DATE_TO, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO, CVENDOR_NAME, CVENDOR_PIC, CVENDOR_PHONE_NO, CTERMCONDITION, COVT_FOR, COVT_DESC, CCREATE_BY)" &
                                " SELECT 'BPF01', C, CONCAT(P, '-D1'), DATE_FORMAT(CURDATE(), '%Y%m%d'), 'T002', 'OFFICE', 'Lina', '0822', '00', '', '20991230', '20991231', '09:00', '16:00', 'PT Las', 'Gani', '0817', 'Keep clear.', 'AC', 'Stock taking', 'admin'" &
                                " FROM (SELECT '110010' C, 'WP' P UNION SELECT '110020', 'FG' UNION SELECT '110040', 'OT') T")
        Try
            WithBoxes(DialogResult.OK, Sub()
                For Each lcCase In {"BPT00100 WP-D1", "BPT00200 FG-D1", "BPT00400 OT-D1"}
                    Using loForm = OpenAt(lcCase.Split(" "c)(0), lcCase.Split(" "c)(1))
                        Click(Ctl(loForm, "btnAdd"))
                        Click(Ctl(loForm, "R_Cancel1"))
                        ' The edit saves without any change, so any change to the stored dates or
                        ' times comes from the screen.
                        Click(Ctl(loForm, "btnEdit"))
                        Click(Ctl(loForm, "btnSave"))
                    End Using
                Next
            End Sub)
            Assert.Empty(_Boxes)
            ' Sorted by number (FG, OT, WP), each keeps the start date, start time and end time it
            ' was inserted with.
            Assert.Equal("FG-D1 20991230 09:00 16:00|OT-D1 20991230 09:00 16:00|WP-D1 20991230 09:00 16:00",
                         BPTFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', CREFERENCE_NO, CWORK_SCH_DATE_FROM, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO) ORDER BY CREFERENCE_NO SEPARATOR '|')" &
                                                " FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO LIKE '%-D1'"))
            Assert.Equal(0L, Locks())
        Finally
            BPTFrontFixture.Execute("DELETE FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO LIKE '%-D1'")
        End Try
    End Sub

    <Fact>
    Public Sub BPT00100_shows_the_number_stored_after_an_add_whose_detail_is_on_another_property_than_the_list()
        ' property BPF00, BPF01 without requests, comes first in the property list: the list is on it, the add's detail on BPF01
        BPTFrontFixture.CopyProperty("BPF01", "BPF00", False)
        Try
            Using loForm = Open("BPT00100")
                Dim lcRefNo As String = AddRequest(loForm, "PIC name is required.")
                Assert.Empty(_Boxes)
                ' the screen stores the request on the list's property
                Assert.Equal(String.Join(" ", Enumerable.Repeat(lcRefNo, 3)), String.Join(" ", {BPTFrontFixture.Scalar("SELECT GROUP_CONCAT(CREFERENCE_NO) FROM BPT_TRANSACTION_HD WHERE CPROPERTY_ID = 'BPF00'"),
                             Ctl(loForm, "txtReferenceNo").Text}.Concat(
                             CType(Ctl(loForm, "gvList"), R_RadGridView).Rows.Select(Function(r) r.Cells("_CREFERENCE_NO").Value))))
            End Using
        Finally
            BPTFrontFixture.DeleteProperty("BPF00")
        End Try
    End Sub

    <Fact>
    Public Sub BPT00200_submits_a_draft_fit_out_goods_request_and_redrafts_it()
        ' Decide answers Yes to the submit question. The redraft follows on a freshly opened form.
        Decide("BPT00200", "FG-1", "btnSubmit")
        Assert.Equal("01", Status("FG-1"))
        Assert.Equal({"Submit this request?", "Success", "Success"}, _Boxes)
        Decide("BPT00200", "FG-1", "btnRedraft")
        Assert.Equal("00", Status("FG-1"))
    End Sub

    ''' <summary>The form as BPI00100's detail button opens it: with the request as parameter.</summary>
    Private Shared Function Drill(poForm As R_FormBase, poParameter As Object) As R_FormBase
        ' The private _Parameter is set before Show, so the form loads as the inquiry's detail
        ' button opens it.
        GetType(R_FormBase).GetField("_Parameter", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(poForm, poParameter)
        poForm.Show()
        Application.DoEvents()
        Assert.Equal(poParameter._CREFERENCE_NO, CType(Ctl(poForm, "bsForm"), BindingSource).Current._CREFERENCE_NO)
        Assert.False(Ctl(poForm, "btnApprove").Enabled OrElse Ctl(poForm, "btnReject").Enabled)
        ' The first page's tab is collapsed, so only the detail page can be reached.
        Assert.Equal(Telerik.WinControls.ElementVisibility.Collapsed, Ctl(poForm, "pv").Pages(0).Item.Visibility)
        Return poForm
    End Function

    <Fact>
    Public Sub BPT00100_BPT00200_and_BPT00400_open_a_request_from_the_inquiry_on_their_detail_page_without_approve_and_reject()
        ' Drill does not go through Open, so the logon happens here once for all three forms.
        Login.R_Logon(BPTFrontFixture.COMPANY, "admin", "admin123")
        WithBoxes(DialogResult.OK, Sub()
            Using loForm = Drill(New BPT00100Front.BPT00100, New BPT00100Front.BPT00100ServiceRef.BPT00100DTO With {._CPROPERTY_ID = "BPF01", ._CREFERENCE_NO = "WP-E1"})
                Assert.Equal({"Welding"}, CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) CStr(r.Cells("_CWORK_ITEM_LIST").Value)))
                Assert.Equal("Draft", Ctl(loForm, "txtTransactionStatus").Text)
            End Using
            Using loForm = Drill(New BPT00200Front.BPT00200, New BPT00200Front.BPT00200ServiceRef.BPT00200DTO With {._CPROPERTY_ID = "BPF01", ._CREFERENCE_NO = "FG-2"})
                ' FG-2's header working status 01 shows as In Progress, and its item's 02 shows as
                ' Done.
                Assert.Equal("Mira In Progress Crates Done", Ctl(loForm, "txtPICName").Text & " " & Ctl(loForm, "txtRealizationStatus").Text & " " &
                             String.Join(" ", CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) r.Cells("_CWORK_ITEM_LIST").Value & " " & r.Cells("_CWORKING_STATUS_NAME").Value)))
            End Using
            Using loForm = Drill(New BPT00400Front.BPT00400, New BPT00400Front.BPT00400ServiceRef.BPT00400DTO With {._CPROPERTY_ID = "BPF01", ._CREFERENCE_NO = "OT-1"})
                Assert.Equal("PT Kopi Pagi", Ctl(loForm, "txtTenant").Text)
            End Using
        End Sub)
        Assert.Empty(_Boxes)
    End Sub

    <Fact>
    Public Sub BPT00400_adds_a_numbered_overtime_request_with_its_purpose_edits_then_deletes_it()
        Using loForm = Open("BPT00400")
            Dim Ctl = Function(pcName As String) CObj(loForm.Controls.Find(pcName, True).Single())
            ' the request shown first (OT-2) with its status, not its (empty) zone
            Assert.NotEmpty(CStr(Ctl("txtTransactionStatus").Text))
            Ctl("pv").SelectedPage = Ctl("pvDetail")
            Click(Ctl("btnAdd"))
            ' Cleared first for the same reason as in AddRequest, so setting BPF01 is always a
            ' change.
            Ctl("cmbPropertyDetail").SelectedIndex = -1
            Ctl("cmbPropertyDetail").SelectedValue = "BPF01"
            WithBoxes(DialogResult.OK, Sub() Click(Ctl("btnLookupTenant")), Pick("_CTENANT_ID", "T001"))
            WithBoxes(DialogResult.OK, Sub() Click(Ctl("btnLookupUnit")), Pick("CUNIT_TYPE", "KIOSK"))
            TypeKeys(Ctl("dtpReferenceDate"), Today.AddDays(1).ToShortDateString() & vbCr)
            TypeKeys(Ctl("dtpWorkSchDateFrom"), Today.AddDays(1).ToShortDateString() & vbCr)
            TypeKeys(Ctl("dtpWorkSchTimeFrom"), "18:00" & vbCr)
            TypeKeys(Ctl("dtpWorkSchTimeTo"), "21:00" & vbCr)
            Ctl("cmbOvertime").SelectedValue = "AC"
            Ctl("txtZone").Text = "Zone A"
            ' The fields are named one by one. The overtime screen writes its start time too,
            ' which AddRequest leaves out.
            Written({"dtpReferenceDate", "dtpWorkSchDateFrom", "dtpWorkSchTimeFrom", "dtpWorkSchTimeTo", "cmbOvertime", "txtZone"}.Select(Function(c) CType(Ctl(c), Control)).ToArray())
            ' no purpose typed: the screen's own message, nothing saved
            Click(Ctl("btnSave"))
            ' The screen's own refusal, with no save: the purpose is the only empty required
            ' field.
            Assert.Equal({"PS017 - Please fill in this field."}, _Boxes)
            _Boxes.Clear()
            Ctl("txtOvertimeDesc").Text = "Stock taking"
            Written(Ctl("txtOvertimeDesc"))
            ' The proposed number is read before the save that stores it.
            Dim lcRefNo As String = Ctl("txtReferenceNo").Text
            Click(Ctl("btnSave"))
            Assert.Empty(_Boxes)
            Assert.Equal("OT" & Format(Today, "yyyyMM") & "0001", lcRefNo)
            ' CONCAT_WS joins the stored columns and skips nulls. CUPDATE_BY reads admin right
            ' after the add.
            Dim lcStored = "SELECT CONCAT_WS(' ', CCREATE_BY, CUPDATE_BY, CTRANSACTION_STATUS, CTENANT_ID, CUNIT_TYPE, COVT_FOR, COVT_ZONE, COVT_DESC, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO, CTERMCONDITION)" &
                           " FROM BPT_TRANSACTION_HD WHERE CTRANSACTION_CODE = '110040' AND CREFERENCE_NO = '" & lcRefNo & "'"
            Assert.Equal("admin admin 00 T001 KIOSK AC Zone A Stock taking 18:00 21:00 Overtime air conditioning and lighting are charged per hour.", BPTFrontFixture.Scalar(lcStored))
            ' Edit is given no work item, so no row-delete question is asked.
            Edit(loForm, "txtZone", "Zone B")
            Assert.Equal("admin admin 00 T001 KIOSK AC Zone B Stock taking 18:00 21:00 Overtime air conditioning and lighting are charged per hour.", BPTFrontFixture.Scalar(lcStored))
            WithBoxes(DialogResult.Yes, Sub() Click(Ctl("btnDelete")))
            Assert.Equal(0L, CLng(BPTFrontFixture.Scalar("SELECT COUNT(*) FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = '" & lcRefNo & "'")))
        End Using
        ' Only the record delete asked a question, since the Edit had no work item.
        Assert.Equal({"Are you sure you want to delete this record?"}, _Boxes)
        Assert.Equal(0L, Locks())
    End Sub

    <Fact>
    Public Sub BPT_screens_refuse_to_edit_a_request_whose_work_is_over_or_that_a_tenant_made_and_take_no_lock()
        ' work over (the seed's WP2024010001 ended 20240112), then the edit check against the tenant apps: a request the tenant made there
        WithBoxes(DialogResult.OK, Sub()
            ' The first three requests have work that is over. The last three were made by a
            ' tenant. Each refusal is expected in this order.
            For Each lcCase In {"BPT00100 WP2024010001", "BPT00200 FG-O1", "BPT00400 OT-O1", "BPT00100 WP-T1", "BPT00200 FG-T1", "BPT00400 OT-T1"}
                Using loForm = OpenAt(lcCase.Split(" "c)(0), lcCase.Split(" "c)(1))
                    Click(Ctl(loForm, "btnEdit"))
                End Using
            Next
        End Sub)
        ' Three EditNotAllowed boxes, then three PS018 boxes, matching the order of the cases.
        Assert.Equal(Enumerable.Repeat("EditNotAllowed - This record cannot be edited.", 3).Concat(
                     Enumerable.Repeat("PS018 - This request was already approved in the tenant application and cannot be edited.", 3)), _Boxes)
        ' A refused edit takes no lock.
        Assert.Equal(0L, Locks())
    End Sub

    <Fact>
    Public Sub BPT00300_opens_a_request_from_the_inquiry_read_only_with_its_goods()
        Login.R_Logon(BPTFrontFixture.COMPANY, "admin", "admin123")
        WithBoxes(DialogResult.OK, Sub()
            Using loForm As New BPT00300Front.BPT00300
                ' The parameter is set before Show, as Drill does, but the checks differ because
                ' this screen has no approve or reject buttons.
                GetType(R_FormBase).GetField("_Parameter", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(loForm,
                    New BPT00300Front.BPT00300ServiceRef.BPT00300DTO With {._CPROPERTY_ID = "BPF01", ._CREFERENCE_NO = "RG-1"})
                loForm.Show()
                Application.DoEvents()
                Dim loEntity = CType(Ctl(loForm, "bsForm"), BindingSource).Current
                Assert.Equal("RG-1 Budi PT Angkut 2024-02-03", loEntity._CREFERENCE_NO & " " & loEntity._CPIC_NAME & " " & loEntity._CVENDOR_NAME & " " & Format(CDate(loEntity._DWORK_SCH_DATE_FROM), "yyyy-MM-dd"))
                Assert.Equal({"Desk 3"}, CType(Ctl(loForm, "gvDetail"), R_RadGridView).Rows.Select(Function(r) r.Cells("_CWORK_ITEM_LIST").Value & " " & r.Cells("_IQTY").Value))
                ' Every R_RadTextBox directly in the form's single TableLayoutPanel is read-only.
                Assert.True(loForm.Controls.OfType(Of TableLayoutPanel).Single().Controls.OfType(Of R_RadTextBox).All(Function(t) t.ReadOnly))
            End Using
        End Sub)
        Assert.Empty(_Boxes)
    End Sub

    ''' <summary>
    ''' Opens the program with request pcRefNo in front, clicks the button (only when enabled) and answers Yes to its
    ''' question; returns the status name that the list shows for the request before.
    ''' </summary>
    Private Function Decide(pcProgram As String, pcRefNo As String, pcButton As String) As String
        ' Set inside the lambda and returned afterwards, so the list's status name is read before
        ' the click changes it.
        Dim lcStatus As String = Nothing
        WithBoxes(DialogResult.Yes, Sub()
            Using loForm = OpenAt(pcProgram, pcRefNo)
                lcStatus = CStr(CType(Ctl(loForm, "gvList"), R_RadGridView).CurrentRow.Cells("_CTRANSACTION_STATUS_NAME").Value)
                ' PerformClick is late-bound here, so it acts only when the button is enabled.
                Ctl(loForm, pcButton).PerformClick()
                Application.DoEvents()
            End Using
        End Sub)
        Return lcStatus
    End Function

    <Fact>
    Public Sub BPT00400_approves_a_submitted_overtime_request_of_the_list()
        Decide("BPT00400", "OT-1", "btnApprove")
        Assert.Equal("03", Status("OT-1"))
    End Sub

    <Fact>
    Public Sub BPT00400_rejects_a_submitted_overtime_request_of_the_list()
        Decide("BPT00400", "OT-2", "btnReject")
        Assert.Equal("09", Status("OT-2"))
    End Sub

    <Fact>
    Public Sub BPT00400_submits_a_draft_and_redrafts_it_the_list_showing_status_names()
        ' Decide returns the status name shown before each step: Draft before the submit,
        ' Submitted before the redraft.
        Assert.Equal("Draft", Decide("BPT00400", "OT-3", "btnSubmit"))
        Assert.Equal("01", Status("OT-3"))
        Assert.Equal("Submitted", Decide("BPT00400", "OT-3", "btnRedraft"))
        Assert.Equal("00", Status("OT-3"))
        ' For each step: its question, then two Success boxes.
        Assert.Equal({"Submit this request?", "Success", "Success", "Redraft this request?", "Success", "Success"}, _Boxes)
    End Sub

    <Fact>
    Public Sub BPT00400_redraft_answered_No_keeps_the_request_submitted_and_reports_no_success()
        ' OT-N1 is inserted as submitted (01), so the redraft is asked. The answer No must leave
        ' it at 01.
        BPTFrontFixture.Execute("INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CPIC_NAME, CPHONE_NO," &
                                " CTRANSACTION_STATUS, CWORKING_STATUS, CWORK_SCH_DATE_FROM, CWORK_SCH_DATE_TO, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO, CVENDOR_NAME, CCREATE_BY)" &
                                " VALUES ('BPF01', '110040', 'OT-N1', '20240209', 'T001', 'KIOSK', 'Nia', '0831', '01', '', '20240210', '20240210', '18:00', '21:00', '', 'admin')")
        Try
            WithBoxes(DialogResult.No, Sub()
                Using loForm = OpenAt("BPT00400", "OT-N1")
                    Ctl(loForm, "btnRedraft").PerformClick()
                    Application.DoEvents()
                End Using
            End Sub)
            Assert.Equal("01", Status("OT-N1"))
            ' Only the question was shown, and no Success box followed.
            Assert.Equal({"Redraft this request?"}, _Boxes)
        Finally
            BPTFrontFixture.Execute("DELETE FROM BPT_TRANSACTION_HD WHERE CREFERENCE_NO = 'OT-N1'")
        End Try
    End Sub

    <Fact>
    Public Sub BPT00100_and_BPT00200_approve_and_reject_submitted_requests()
        Decide("BPT00100", "WP-A1", "btnApprove")
        Decide("BPT00100", "WP-R1", "btnReject")
        Decide("BPT00200", "FG-3", "btnApprove")
        Decide("BPT00200", "FG-2", "btnReject")
        ' Status is applied to each number in turn and the results joined: approved 03, rejected
        ' 09.
        Assert.Equal("03 09 03 09", String.Join(" ", {"WP-A1", "WP-R1", "FG-3", "FG-2"}.Select(AddressOf Status)))
    End Sub

    <Fact>
    Public Sub BPT00400_disables_approve_and_reject_on_a_property_that_approves_through_its_flow()
        ' LAPPROVAL_FLAG 1 on the property's overtime code turns off approve and reject on the
        ' screen. The Finally sets it back to 0 for the other tests.
        BPTFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_FLAG = 1 WHERE CPROPERTY_ID = 'BPF01' AND CTRANSACTION_CODE = '110040'")
        Try
            Using loForm = OpenAt("BPT00400", "OT-3")
                Assert.False(Ctl(loForm, "btnApprove").Enabled OrElse Ctl(loForm, "btnReject").Enabled)
            End Using
        Finally
            BPTFrontFixture.Execute("UPDATE GSM_TRANSACTION_CODE SET LAPPROVAL_FLAG = 0 WHERE CPROPERTY_ID = 'BPF01' AND CTRANSACTION_CODE = '110040'")
        End Try
    End Sub
End Class
