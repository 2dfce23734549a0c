Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports AccessButtonBack
Imports MySqlConnector
Imports R_Client
Imports R_Common
Imports R_FrontEnd

''' <summary>
''' Starts bin/ServiceHost.exe as GSMAFrontHost.exe on its own port with the rows of the tests: company
''' GSF with its own licence row, admin on its property GSF01 (departments FIN with admin, HRD with gsu1 and gsu2, inactive OLD,
''' two centers); GSM00520's test gives admin GSF02 too, which has no department yet.
''' </summary>
Public Class GSMAFrontFixture
    Implements IDisposable

    ''' <summary>
    ''' Company of every row the fixture seeds; Cleanup removes rows by it.
    ''' </summary>
    Public Const COMPANY As String = "GSF"
    ''' <summary>
    ''' Address at which the fixture starts its own host.
    ''' </summary>
    Private Const BASE_ADDRESS As String = "127.0.0.1:8133/"
    ''' <summary>
    ''' The host process, kept so that Dispose can stop it.
    ''' </summary>
    Private ReadOnly _Process As Process

    Public Sub New()
        ' Folder of the test assembly, handed to StartHost for the host's files.
        Dim lcBin As String = Path.GetDirectoryName(GetType(GSMAFrontFixture).Assembly.Location)
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' Cleanup runs first as well, so rows left by a run that never reached Dispose are gone
        ' before the inserts.
        Cleanup()
        ' Seeds GSF01 with a root of level 0 whose HLVL is its own code; each child's HLVL is the
        ' root's code, a "/" and its own code. OLD is inactive and has a non-active date, and
        ' GSF02 gets no departments at all.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('GSF', 'GSM screens', 'SMTP01');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('GSF', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('GSF', 'CONCURRENT USER', 5, 30);" &
                "INSERT INTO BPM_PROPERTY (CPROPERTY_ID, CCOMPANY_ID, CPROPERTY_NAME, CPROPERTY_STATUS) VALUES ('GSF01', 'GSF', 'Green Tower', '08');" &
                "INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID) VALUES ('GSF', 'GSF01', 'admin');" &
                "INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, HLVL, CCENTER_CODE, LEVERYONE_FLAG," &
                " LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES" &
                " ('GSF01', 'GSF01', 'Green Tower', '', 0, 'GSF01', '', 1, 1, '', 0, 'admin', NOW(), 'admin', NOW())," &
                " ('GSF01', 'FIN', 'Finance', 'GSF01', 1, 'GSF01/FIN', '', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW())," &
                " ('GSF01', 'HRD', 'People', 'GSF01', 1, 'GSF01/HRD', '', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW())," &
                " ('GSF01', 'OLD', 'Archive', 'GSF01', 1, 'GSF01/OLD', '', 1, 0, '20240101', 0, 'admin', NOW(), 'admin', NOW());" &
                "INSERT INTO BPM_PROPERTY (CPROPERTY_ID, CCOMPANY_ID, CPROPERTY_NAME, CPROPERTY_STATUS) VALUES ('GSF02', 'GSF', 'Blue Tower', '08');" &
                "INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CCREATE_BY, DCREATE_DATE) VALUES ('gsu1', 'Gita', 'admin', NOW()), ('gsu2', 'Hadi', 'admin', NOW());" &
                "INSERT INTO GSM_DEPT_USER (CPROPERTY_ID, CDEPT_CODE, CUSER_ID, CCREATE_BY, DCREATE_DATE) VALUES ('GSF01', 'FIN', 'admin', 'admin', NOW())," &
                " ('GSF01', 'HRD', 'gsu1', 'admin', NOW()), ('GSF01', 'HRD', 'gsu2', 'admin', NOW());" &
                "INSERT INTO GSM_CENTER (CPROPERTY_ID, CCENTER_CODE, CCENTER_NAME, LACTIVE_FLAG) VALUES ('GSF01', 'GC1', 'Main', 1), ('GSF01', 'GC2', 'Closed', 0)")
        ' The host starts only after the rows exist.
        _Process = StartHost(lcBin, "GSMAFrontHost", BASE_ADDRESS)
    End Sub

    ''' <summary>
    ''' Besides the GSF rows, this removes every lock on the two tables used on screen and resets
    ''' admin's failed login count and lockout, so that a failed run cannot block the next logon or
    ''' edit.
    ''' </summary>
    Public Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'GSF'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'GSF';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'GSF'; DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'GSF';" &
                "DELETE FROM BPM_PROPERTY WHERE CCOMPANY_ID = 'GSF'; DELETE FROM BPM_PROPERTY_USER WHERE CCOMPANY_ID = 'GSF'; DELETE FROM SAM_USER WHERE CUSER_ID IN ('gsu1', 'gsu2');" &
                "DELETE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID LIKE 'GSF0_'; DELETE FROM GSM_CENTER WHERE CPROPERTY_ID = 'GSF01'; DELETE FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'GSF01';" &
                "DELETE FROM SAM_USER_LOCKING WHERE CTABLE_NAME IN ('GSM_DEPARTMENT', 'GSB_TRANSLATE'); DELETE FROM GSB_TRANSLATE WHERE CCOMPANY_ID = 'GSF';" &
                "UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The host is killed only if it is still running, then the seeded rows go.
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Each call opens its own connection, which Using closes; several statements joined with ";"
    ''' run in one call, as the fixture's inserts rely on.
    ''' </summary>
    Public Shared Function Scalar(pcQuery As String) As Object
        Using loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                           If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
            loConn.Open()
            Return New MySqlCommand(pcQuery, loConn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Execute reuses Scalar and drops its result.
    ''' </summary>
    Public Shared Sub Execute(pcQuery As String)
        Scalar(pcQuery)
    End Sub
End Class

''' <summary>
''' All classes marked with this collection share one fixture instance, so the host starts once for
''' them all and their tests do not run in parallel with each other.
''' </summary>
<CollectionDefinition("GSMAFront")>
Public Class GSMAFrontCollection
    Implements ICollectionFixture(Of GSMAFrontFixture)
End Class

<Collection("GSMAFront")>
Public Class GSMAFrontTests
    ''' <summary>
    ''' Texts of the message boxes answered by WithBoxes; a new test class instance per test gives
    ''' each test an empty list.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>Answers each message box with peAnswer while poAction runs, keeping their texts.</summary>
    Private Sub WithBoxes(peAnswer As DialogResult, poAction As Action)
        ' A WinForms timer ticks on the UI thread, so it still fires while a modal message box
        ' pumps messages during poAction; it is disposed when poAction returns.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' ToList copies the boxes first, because setting
                                         ' DialogResult closes a box and changes OpenForms during
                                         ' the loop.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             ' The box text is read from its non-public
                                             ' msgbox_text field by reflection.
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
        ' Each open logs on again, so every test starts from a logged-on admin of GSF.
        Login.R_Logon(GSMAFrontFixture.COMPANY, "admin", "admin123")
        Dim loForm As R_FormBase = New MainForm().R_OpenProgram(New ProgramDTO With {.CPROGRAM_ID = pcProgram, .CPROGRAM_NAME = pcProgram})
        ' DoEvents lets the messages queued while the form opened run before the test reads its
        ' controls.
        Application.DoEvents()
        Return loForm
    End Function

    ''' <summary>
    ''' Looks for a property first, then a field, public or not; a name that is neither ends in a
    ''' NullReferenceException from GetValue.
    ''' </summary>
    Private Shared Function Ctl(poForm As Object, pcName As String) As Object
        Dim leFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim loProp As PropertyInfo = poForm.GetType().GetProperty(pcName, leFlags)
        Return If(loProp IsNot Nothing, loProp.GetValue(poForm, Nothing), poForm.GetType().GetField(pcName, leFlags).GetValue(poForm))
    End Function

    Private Shared Sub Click(poForm As Object, pcButton As String)
        ' PerformClick runs the click handlers, and DoEvents then runs what they posted.
        CType(Ctl(poForm, pcButton), Button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types pcText into the control and leaves it, which hands the text to its binding.</summary>
    Private Shared Sub Type(poForm As Object, pcName As String, pcText As String)
        Dim loCtl = CType(Ctl(poForm, pcName), Control)
        ' Setting Text alone leaves the bound data unchanged; WriteValue pushes it through each
        ' binding without a change of focus.
        loCtl.Text = pcText
        For Each loBinding As Binding In loCtl.DataBindings
            loBinding.WriteValue()
        Next
    End Sub

    ''' <summary>
    ''' Walks depth first and lists each node before its children, as in root, FIN, HRD.
    ''' </summary>
    Private Shared Function Nodes(poTree As Telerik.WinControls.UI.RadTreeView) As List(Of String)
        Dim loAll As New List(Of String)
        ' The delegate is declared before it is assigned so that the lambda can call itself for
        ' child nodes.
        Dim Walk As Action(Of IEnumerable(Of Telerik.WinControls.UI.RadTreeNode)) = Nothing
        Walk = Sub(poNodes)
                   For Each loNode In poNodes
                       loAll.Add(loNode.Text)
                       Walk(loNode.Nodes.Cast(Of Telerik.WinControls.UI.RadTreeNode))
                   Next
               End Sub
        Walk(poTree.Nodes)
        Return loAll
    End Function

    ''' <summary>
    ''' Returns "name parent level" for a GSF01 department, such as "Tax FIN 2", or Nothing when no
    ''' row has that code.
    ''' </summary>
    Private Shared Function Dept(pcCode As String) As String
        Return CStr(GSMAFrontFixture.Scalar("SELECT CONCAT(CDEPT_NAME, ' ', CPARENT_DEPT, ' ', IDEPT_LEVEL) FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'GSF01' AND CDEPT_CODE = '" & pcCode & "'"))
    End Function

    <Fact>
    Public Sub GSM00500_shows_the_property_tree_and_adds_edits_and_deletes_a_department()
        ' Yes answers the delete confirmation; any other box is answered Yes too and its text
        ' kept.
        WithBoxes(DialogResult.Yes, Sub()
            Using loForm = Open("GSM00500")
                Assert.Equal("GSF01", CStr(Ctl(loForm, "cmbProperty").SelectedValue))
                Dim loTree = CType(Ctl(loForm, "trvDepartment"), Telerik.WinControls.UI.RadTreeView)
                ' OLD is inactive and hidden while inactive departments are not shown.
                Assert.Equal({"[0] GSF01 - Green Tower", "[1] FIN - Finance", "[1] HRD - People"}, Nodes(loTree))
                loTree.SelectedNode = loTree.Find("[1] FIN - Finance")
                Application.DoEvents()
                Assert.Equal("Finance", CType(Ctl(loForm, "txtDeptName"), Control).Text)
                ' Only the active center GC1 is offered.
                Assert.Equal({"GC1 - Main"}, CType(Ctl(loForm, "bsCmbCenterCode"), BindingSource).Cast(Of Object).Select(Function(x) CStr(x._cDesc)))
                ' Boxes seen so far are dropped so that the Empty check below counts only the add
                ' and edit steps.
                _Boxes.Clear()

                ' add TAX under FIN
                Click(loForm, "btnAdd")
                ' With FIN selected, Add makes the new department FIN's child, which the database
                ' then shows as parent FIN at level 2.
                Type(loForm, "txtDeptCode", "TAX")
                Type(loForm, "txtDeptName", "Tax")
                Click(loForm, "btnSave")
                Assert.Equal("Tax FIN 2", Dept("TAX"))
                Assert.Contains("[2] TAX - Tax", Nodes(loTree))

                ' edit its name under the record lock
                Click(loForm, "btnEdit")
                ' Edit mode holds exactly one lock row on GSM_DEPARTMENT, and saving releases it.
                Assert.Equal(1L, GSMAFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSM_DEPARTMENT'"))
                Type(loForm, "txtDeptName", "Taxes")
                Click(loForm, "btnSave")
                Assert.Equal("Taxes FIN 2", Dept("TAX"))
                Assert.Equal(0L, GSMAFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSM_DEPARTMENT'"))
                Assert.Empty(_Boxes)

                ' an empty name is refused by the screen, then the record is deleted
                Click(loForm, "btnEdit")
                ' A single space counts as an empty name.
                Type(loForm, "txtDeptName", " ")
                Click(loForm, "btnSave")
                Assert.Contains("Department name is required.", String.Join("|", _Boxes))
                ' Cancel leaves the refused edit so that Delete acts on the saved TAX.
                Click(loForm, "btnCancel")
                Click(loForm, "btnDelete")
                Assert.Null(Dept("TAX"))

                ' the inactive ones on request, and OLD reactivated
                CType(Ctl(loForm, "chkShowInactive"), CheckBox).CheckState = CheckState.Checked
                Application.DoEvents()
                loTree.SelectedNode = loTree.Find("[1] OLD - Archive")
                Application.DoEvents()
                Click(loForm, "btnActivate")
                ' The fourth value is the active flag, now 1.
                Assert.Equal("Archive GSF01 1 1", CStr(GSMAFrontFixture.Scalar("SELECT CONCAT(CDEPT_NAME, ' ', CPARENT_DEPT, ' ', IDEPT_LEVEL, ' ', LACTIVE_FLAG) FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'GSF01' AND CDEPT_CODE = 'OLD'")))

                ' OLD dragged onto FIN moves under it
                Dim loTarget = loTree.Find("[1] FIN - Finance")
                ' The drag data carries the OLD node under the RadTreeNode type, and the drop
                ' point lies 2 pixels inside FIN's bounds, turned into screen coordinates.
                Dim loData As New DataObject()
                loData.SetData(GetType(Telerik.WinControls.UI.RadTreeNode), loTree.Find("[1] OLD - Archive"))
                Dim loAt = loTree.PointToScreen(New Drawing.Point(loTarget.Bounds.X + 2, loTarget.Bounds.Y + 2))
                ' The protected OnDragDrop is called by reflection with a Move drop at that point.
                GetType(TreeView).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loTree, {New DragEventArgs(loData, 0, loAt.X, loAt.Y, DragDropEffects.Move, DragDropEffects.Move)})
                ' Dropped on FIN, OLD gets FIN as parent and level 2.
                Assert.Equal("Archive FIN 2", Dept("OLD"))
                Assert.Contains("[2] OLD - Archive", Nodes(loTree))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00500_shows_the_next_department_with_edit_delete_and_its_users_dock_after_a_delete()
        ' HAA sorts just before HRD, so after its delete the screen moves on to HRD.
        GSMAFrontFixture.Execute("INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, HLVL, CCENTER_CODE, LEVERYONE_FLAG," &
                                 " LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES" &
                                 " ('GSF01', 'HAA', 'Help', 'GSF01', 1, 'GSF01/HAA', '', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW())")
        Try
            WithBoxes(DialogResult.Yes, Sub()
                Using loForm = Open("GSM00500")
                    Dim loTree = CType(Ctl(loForm, "trvDepartment"), Telerik.WinControls.UI.RadTreeView)
                    loTree.SelectedNode = loTree.Find("[1] HAA - Help")
                    Application.DoEvents()
                    Click(loForm, "btnDelete")
                    Assert.Null(Dept("HAA"))
                    ' The screen now shows HRD, whose name is People.
                    Assert.Equal("People", CType(Ctl(loForm, "txtDeptName"), Control).Text)
                    ' Edit, Delete and the users dock are all enabled for the department shown
                    ' after the delete.
                    Assert.Equal({True, True, True}, {CType(Ctl(loForm, "btnEdit"), Control).Enabled, CType(Ctl(loForm, "btnDelete"), Control).Enabled, loForm.R_DockCollection(1).Enabled})
                End Using
            End Sub)
        Finally
            ' the screen unlocks by the code it then shows (HRD), so HAA's lock stays behind
            GSMAFrontFixture.Execute("DELETE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'GSF01' AND CDEPT_CODE = 'HAA'; DELETE FROM SAM_USER_LOCKING WHERE CKEY_VALUE = 'GSF HAA'")
        End Try
    End Sub

    <Fact>
    Public Sub GSM00500_opens_on_the_first_of_two_properties_and_shows_the_seeded_department_tree_of_RCDs_first_property()
        ' P001's departments as db/ seeds them, on a property of this test's company
        GSMAFrontFixture.Execute("INSERT INTO BPM_PROPERTY (CPROPERTY_ID, CCOMPANY_ID, CPROPERTY_NAME, CPROPERTY_STATUS) VALUES ('GSF03', 'GSF', 'Copy of P001', '08');" &
                                 "INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID) VALUES ('GSF', 'GSF03', 'admin');" &
                                 "CREATE TEMPORARY TABLE T AS SELECT * FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'P001'; UPDATE T SET CPROPERTY_ID = 'GSF03';" &
                                 "INSERT INTO GSM_DEPARTMENT SELECT * FROM T; DROP TEMPORARY TABLE T;" &
                                 "INSERT INTO GSM_DEPT_USER SELECT 'GSF03', CDEPT_CODE, CUSER_ID, CCREATE_BY, DCREATE_DATE FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'P001'")
        Try
            ' OK answers any box; the test checks at its end that none appeared.
            WithBoxes(DialogResult.OK, Sub()
                Using loForm = Open("GSM00500")
                    ' the first property stays chosen as the screen opens, and its departments are read with it
                    Dim loProperty = CType(Ctl(loForm, "cmbProperty"), Telerik.WinControls.UI.RadDropDownList)
                    ' GSF01, Green Tower, is the first property and stays chosen.
                    Assert.Equal("Green Tower", loProperty.Text)
                    Dim loTree = CType(Ctl(loForm, "trvDepartment"), Telerik.WinControls.UI.RadTreeView)
                    loTree.SelectedNode = loTree.Find("[1] FIN - Finance")
                    Application.DoEvents()
                    Assert.Equal("Finance", CType(Ctl(loForm, "txtDeptName"), Control).Text)
                    ' Choosing GSF03 reloads the tree with that property's departments.
                    loProperty.SelectedValue = "GSF03"
                    Application.DoEvents()
                    ' The tree is the copy of P001's departments from the loaded database.
                    Assert.Equal({"[0] RCD - All departments", "[1] ENG - Engineering", "[1] FIN - Finance"}, Nodes(loTree))
                    loTree.SelectedNode = loTree.Find("[0] RCD - All departments")
                    Application.DoEvents()
                    Assert.Equal("All departments", CType(Ctl(loForm, "txtDeptName"), Control).Text)
                    loTree.SelectedNode = loTree.Find("[1] FIN - Finance")
                    Application.DoEvents()
                    Assert.Equal("Finance", CType(Ctl(loForm, "txtDeptName"), Control).Text)
                    ' and its users in the users dock
                    Assert.Equal({"appr2"}, Rows(Ctl(Ctl(CType(loForm.R_DockCollection(1), Form), "_Form"), "gvUser")))
                    ' FIN, then ENG saved inactive while inactive rows are hidden: the root is left without children
                    For Each lcNode In {"[1] FIN - Finance", "[1] ENG - Engineering"}
                        loTree.SelectedNode = loTree.Find(lcNode)
                        Application.DoEvents()
                        Click(loForm, "btnEdit")
                        ' Each department is saved inactive in turn; FIN goes first, then ENG.
                        CType(Ctl(loForm, "chkActive"), CheckBox).Checked = False
                        Click(loForm, "btnSave")
                    Next
                    ' With inactive departments hidden, the root is left alone.
                    Assert.Equal({"[0] RCD - All departments"}, Nodes(loTree))
                    ' No active department above level 0 remains for GSF03.
                    Assert.Equal(0L, GSMAFrontFixture.Scalar("SELECT COUNT(*) FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'GSF03' AND LACTIVE_FLAG = 1 AND IDEPT_LEVEL > 0"))
                End Using
            End Sub)
        Finally
            ' The GSF03 rows go whether or not the test passed.
            GSMAFrontFixture.Execute("DELETE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'GSF03'; DELETE FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'GSF03'; DELETE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'GSF03'; DELETE FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'GSF03'")
        End Try
        ' Checked after the Finally block, so only after the cleanup has run.
        Assert.Empty(_Boxes)
    End Sub

    ''' <summary>GSM00500 on FIN, whose users are admin and paUsers, and the users dock (GSM00510) that it feeds.</summary>
    Private Function OpenDock(ByRef poForm As R_FormBase, ParamArray paUsers As String()) As R_FormBase
        ' Resets FIN to admin plus paUsers: first every other user is deleted, then one insert per
        ' name is appended; with no names only the delete runs.
        GSMAFrontFixture.Execute("DELETE FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'GSF01' AND CDEPT_CODE = 'FIN' AND CUSER_ID <> 'admin'" &
                                 String.Concat(paUsers.Select(Function(x) "; INSERT INTO GSM_DEPT_USER (CPROPERTY_ID, CDEPT_CODE, CUSER_ID, CCREATE_BY, DCREATE_DATE) VALUES ('GSF01', 'FIN', '" & x & "', 'admin', NOW())")))
        poForm = Open("GSM00500")
        Dim loTree = CType(Ctl(poForm, "trvDepartment"), Telerik.WinControls.UI.RadTreeView)
        ' the user picks the root (its dock stays off), then FIN
        For Each lcNode In {"[0] GSF01 - Green Tower", "[1] FIN - Finance"}
            loTree.SelectedNode = loTree.Find(lcNode)
        Next
        Application.DoEvents()
        ' Dock 1 is the users dock, and it must be enabled for FIN.
        Dim loWindow As Form = poForm.R_DockCollection(1)
        Assert.True(loWindow.Enabled)
        Return CType(Ctl(loWindow, "_Form"), R_FormBase)
    End Function

    ''' <summary>
    ''' Returns the sorted ids joined by commas, such as "admin,gsu1", or Nothing when the
    ''' department has no users.
    ''' </summary>
    Private Shared Function Users(pcDept As String) As String
        Return CStr(GSMAFrontFixture.Scalar("SELECT GROUP_CONCAT(CUSER_ID ORDER BY CUSER_ID) FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'GSF01' AND CDEPT_CODE = '" & pcDept & "'"))
    End Function

    Private Shared Function Rows(poGrid As Object) As String()
        ' Reads the user id of every grid row, in grid order.
        Return CType(poGrid, R_RadGridView).Rows.Select(Function(r) CStr(r.Cells("_cUserId").Value)).ToArray()
    End Function

    ''' <summary>Runs poOpen, which shows a dialog of type T, and poDrive on that dialog; the dialog is closed after.</summary>
    Private Shared Sub Popup(Of T As Form)(poOpen As Action, poDrive As Action(Of T))
        ' An exception from poDrive is kept here and rethrown after poOpen returns, instead of
        ' escaping from the timer handler.
        Dim loFault As Exception = Nothing
        Using loTimer As New Timer With {.Interval = 100}
            AddHandler loTimer.Tick, Sub()
                                         Dim loPopup = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                         ' The timer waits until the dialog exists and is visible.
                                         If loPopup Is Nothing OrElse Not loPopup.Visible Then Exit Sub
                                         ' The timer stops first so that poDrive runs only once.
                                         loTimer.Stop()
                                         Try
                                             poDrive(loPopup)
                                         Catch ex As Exception
                                             loFault = ex
                                         End Try
                                         ' Closing the dialog lets the modal call in poOpen
                                         ' return.
                                         If Not loPopup.IsDisposed Then loPopup.Close()
                                     End Sub
            loTimer.Start()
            poOpen()
        End Using
        If loFault IsNot Nothing Then Throw loFault
    End Sub

    ''' <summary>Pumps messages until plDone holds (a popup's batch runs in the background).</summary>
    Private Shared Sub WaitFor(plDone As Func(Of Boolean))
        Dim loWatch = Stopwatch.StartNew()
        ' Gives up after 60 seconds; the asserts that follow then fail on the unfinished work.
        Do Until plDone() OrElse loWatch.ElapsedMilliseconds > 60000
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    <Fact>
    Public Sub GSM00510_lists_adds_and_deletes_the_users_of_a_department()
        WithBoxes(DialogResult.Yes, Sub()
            Dim loForm As R_FormBase = Nothing
            ' OpenDock hands back the main form by reference so that Using disposes it.
            Dim loDock = OpenDock(loForm)
            Using loForm
                Dim loGrid = CType(Ctl(loDock, "gvUser"), R_RadGridView)
                Assert.Equal({"admin"}, Rows(loGrid))
                loGrid.AddNewRow()
                ' Setting the user id fills its name in the same row.
                loGrid.Rows(1).Cells("_cUserId").Value = "gsu1"
                Assert.Equal("Gita", CStr(loGrid.Rows(1).Cells("_cUserName").Value))
                ' Moving to another row saves the new row.
                loGrid.CurrentRow = loGrid.Rows(0)
                Assert.Equal("admin,gsu1", Users("FIN"))
                loGrid.CurrentRow = loGrid.Rows(1)
                ' The delete is confirmed by the Yes answer and the row is gone from the database.
                Assert.True(loGrid.DeleteCurrentRow())
                Assert.Equal("admin", Users("FIN"))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00510_takes_the_keys_after_a_click_on_a_row()
        WithBoxes(DialogResult.Yes, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm, "gsu1")
            Using loForm
                Dim loGrid = CType(Ctl(loDock, "gvUser"), R_RadGridView)
                ' the dock's window is not the active one: the click on gsu1 gives its grid the keyboard, and Delete deletes gsu1
                ClickRow(loGrid, Array.IndexOf(Rows(loGrid), "gsu1"), "_cUserName")
                Key(Keys.Delete)
                Assert.Equal("admin", Users("FIN"))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00510_keeps_a_refused_new_row_to_be_corrected_and_saved_or_dropped_with_Escape()
        WithBoxes(DialogResult.OK, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm)
            Using loForm
                Dim loGrid = CType(Ctl(loDock, "gvUser"), R_RadGridView)
                ' a new row left without a user is refused and stays; the user picks one and leaves it again
                loGrid.AddNewRow()
                ClickRow(loGrid, 0, "_cUserName")
                ' Leaving the new row without a user gives one box, whose text starts with PSUSER.
                Assert.StartsWith("PSUSER", _Boxes.Single())
                ' The refused row stays current at index 1.
                Assert.Equal(1, loGrid.CurrentRow.Index)
                Choose(loGrid, "_cUserId", "gsu1")
                ' Now that a user is chosen, leaving the row saves it.
                ClickRow(loGrid, 0, "_cUserName")
                Assert.Equal("admin,gsu1", Users("FIN"))
                ' another one, refused in the same way, goes with Escape
                loGrid.AddNewRow()
                ClickRow(loGrid, 0, "_cUserName")
                ' Escape drops the second refused row, leaving only the saved users.
                Key(Keys.Escape)
                Assert.Equal({"admin", "gsu1"}, Rows(loGrid))
                ' One box for each refused leave.
                Assert.Equal(2, _Boxes.Count)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00510_opens_a_new_rows_user_cell_on_no_user_after_another_was_picked()
        WithBoxes(DialogResult.OK, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm)
            Using loForm
                Dim loGrid = CType(Ctl(loDock, "gvUser"), R_RadGridView)
                ' gsu1 is picked for a new row, which is saved
                loGrid.AddNewRow()
                Choose(loGrid, "_cUserId", "gsu1")
                ClickRow(loGrid, 0, "_cUserName")
                ' the next new row's user cell opens (F2) on no user; left so, the screen asks for one
                loGrid.AddNewRow()
                ' F2 opens the user cell of the new row.
                loGrid.CurrentColumn = loGrid.Columns("_cUserId")
                Key(Keys.F2)
                ' The editor starts empty, not on gsu1, the user picked for the row before.
                Assert.Equal("", loGrid.GridControl.EditingControl.Text)
                ClickRow(loGrid, 0, "_cUserName")
                ' This refusal gives the only box of the test.
                Assert.StartsWith("PSUSER -", _Boxes.Single())
                ' gsu1, saved earlier, remains, and nothing else was added.
                Assert.Equal("admin,gsu1", Users("FIN"))
                Key(Keys.Escape)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00510_drops_a_new_row_quietly_when_another_department_is_picked_under_it()
        WithBoxes(DialogResult.OK, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm)
            Using loForm
                Dim loGrid = CType(Ctl(loDock, "gvUser"), R_RadGridView)
                ' a user picked for a new row, which is still the current row when HRD is clicked in the tree
                loGrid.AddNewRow()
                Choose(loGrid, "_cUserId", "gsu1")
                ' Clicking row 1, the new row itself, keeps it current.
                ClickRow(loGrid, 1, "_cUserName")
                Dim loTree = CType(Ctl(loForm, "trvDepartment"), Telerik.WinControls.UI.RadTreeView)
                loTree.SelectedNode = loTree.Find("[1] HRD - People")
                Application.DoEvents()
                ' The grid now lists HRD's users.
                Assert.Equal({"gsu1", "gsu2"}, Rows(loGrid))
            End Using
        End Sub)
        ' The unsaved row goes without a box and is not saved: FIN still has only admin.
        Assert.Empty(_Boxes)
        Assert.Equal("admin", Users("FIN"))
    End Sub

    <Fact>
    Public Sub GSM00511_copies_the_chosen_users_of_another_department()
        WithBoxes(DialogResult.Yes, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm)
            Using loForm
                Popup(Of GSM00500Front.GSM00511)(Sub() Click(loDock, "btnCopy"),
                    Sub(f)
                        ' The copy source combo offers only HRD; neither FIN itself nor the
                        ' inactive OLD appears.
                        Assert.Equal({"HRD"}, CType(Ctl(f, "bsCmbFromDept"), BindingSource).Cast(Of Object).Select(Function(x) CStr(x._cDeptCode)))
                        CType(Ctl(f, "cmbFromDeptCode"), Telerik.WinControls.UI.RadDropDownList).SelectedIndex = 0
                        Assert.Equal({"admin", "gsu1", "gsu2"}, Rows(Ctl(f, "gvUserCopyDept")))
                        ' The last row, gsu2, is ticked through late-bound member access on the
                        ' bound item.
                        CType(Ctl(f, "bsGrid"), BindingSource).Cast(Of Object).Last()._lSelected = True
                        Click(f, "btnProcess")
                        WaitFor(Function() f.IsDisposed OrElse Not f.Visible)
                    End Sub)
                ' Only the ticked user is copied, and the dock's grid is refreshed with it.
                Assert.Equal("admin,gsu2", Users("FIN"))
                Assert.Equal({"admin", "gsu2"}, Rows(Ctl(loDock, "gvUser")))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00512_keeps_only_the_ticked_users_of_the_department()
        WithBoxes(DialogResult.Yes, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm, "gsu1")
            Using loForm
                Popup(Of GSM00500Front.GSM00512)(Sub() Click(loDock, "btnMultiple"),
                    Sub(f)
                        Assert.Equal({"admin", "gsu1"}, Rows(Ctl(f, "gvUserMultiple")))
                        ' gsu1 is unticked, so only admin remains after Process.
                        CType(Ctl(f, "bsMultiple"), BindingSource).Cast(Of Object).Last()._lSelected = False
                        Click(f, "btnProcess")
                        WaitFor(Function() f.IsDisposed OrElse Not f.Visible)
                    End Sub)
                Assert.Equal("admin", Users("FIN"))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM00512_takes_a_tick_at_once_so_a_one_row_list_reaches_Process()
        WithBoxes(DialogResult.Yes, Sub()
            Dim loForm As R_FormBase = Nothing
            Dim loDock = OpenDock(loForm)
            Using loForm
                Popup(Of GSM00500Front.GSM00512)(Sub() Click(loDock, "btnMultiple"),
                    Sub(f)
                        Dim loGrid = CType(Ctl(f, "gvUserMultiple"), R_RadGridView)
                        Assert.Equal({"admin"}, Rows(loGrid))
                        ' the user's box is clicked off and on again; there is no other row to click
                        ClickRow(loGrid, 0, "_lSelected")
                        ClickRow(loGrid, 0, "_lSelected")
                        ' Process stays enabled after the second click.
                        Assert.True(CType(Ctl(f, "btnProcess"), Button).Enabled)
                        Click(f, "btnProcess")
                        WaitFor(Function() f.IsDisposed OrElse Not f.Visible)
                    End Sub)
                ' The batch reports completion in a box.
                Assert.Contains("Process complete.", _Boxes)
                Assert.Equal("admin", Users("FIN"))
            End Using
        End Sub)
    End Sub

    ''' <summary>A one-sheet .xlsx, sheet Departments, one row of inline strings a line.</summary>
    Private Shared Function Workbook(paRows As String()()) As String
        ' GetTempFileName also creates an empty file under the name without .xlsx, and it is left
        ' in place.
        Dim lcFile As String = Path.GetTempFileName() & ".xlsx"
        Dim lcMain As String = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
        Dim lcRel As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        ' Every cell is an inline string, and the cells carry no references.
        Dim lcRows As String = String.Concat(paRows.Select(Function(r) "<row>" & String.Concat(r.Select(Function(c) "<c t=""inlineStr""><is><t>" & c & "</t></is></c>")) & "</row>"))
        ' The package holds the content types, the package relationship to the workbook, a
        ' workbook with the one sheet Departments, its relationship to the sheet, and the sheet's
        ' rows.
        Dim loParts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & lcRel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""" & lcMain & """ xmlns:r=""" & lcRel & """><sheets><sheet name=""Departments"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & lcRel & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""" & lcMain & """><sheetData>" & lcRows & "</sheetData></worksheet>"}}
        ' Each entry's writer is disposed before the next entry is created, and the archive is
        ' disposed last.
        Using loZip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(lcFile, IO.Compression.ZipArchiveMode.Create)
            For Each loPart In loParts
                Using loWriter As New StreamWriter(loZip.CreateEntry(loPart.Key).Open())
                    loWriter.Write(loPart.Value)
                End Using
            Next
        End Using
        Return lcFile
    End Function

    <Fact>
    Public Sub GSM00520_previews_the_Excel_departments_and_stops_at_the_bulk_copy_on_the_stand_in()
        Dim lcFile = Workbook({New String() {"ParentDepartment", "DepartmentLevel", "DepartmentCode", "DepartmentName", "IsAvailableForEveryone", "IsActive"},
                               New String() {"GSF02", "1", "OPS", "Operations", "true", "true"}})
        ' This file is the same as the first except that its department name is empty.
        Dim lcNoName = Workbook({New String() {"ParentDepartment", "DepartmentLevel", "DepartmentCode", "DepartmentName", "IsAvailableForEveryone", "IsActive"},
                                 New String() {"GSF02", "1", "OPS", "", "true", "true"}})
        ' Gives admin access to GSF02 for this test only; the Finally block takes it away.
        GSMAFrontFixture.Execute("INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID) VALUES ('GSF', 'GSF02', 'admin')")
        Try
            WithBoxes(DialogResult.Yes, Sub()
                Using loForm = Open("GSM00500")
                    ' a property without departments gets its root first, and may then load departments
                    CType(Ctl(loForm, "cmbProperty"), Telerik.WinControls.UI.RadDropDownList).SelectedValue = "GSF02"
                    Application.DoEvents()
                    Assert.Equal({"[0] GSF02 - Blue Tower"}, Nodes(CType(Ctl(loForm, "trvDepartment"), Telerik.WinControls.UI.RadTreeView)))
                    ' Load is enabled for a tree that holds only its root.
                    Assert.True(CType(Ctl(loForm, "btnLoad"), Control).Enabled)
                    _Boxes.Clear()
                    Popup(Of GSM00500Front.GSM00520)(Sub() Click(loForm, "btnLoad"),
                        Sub(f)
                            ' a row without a name is refused: nothing is previewed to process
                            CType(Ctl(f, "txtSearch"), Control).Text = lcNoName
                            Click(f, "btnBrowse")
                            ' The nameless row is refused, so nothing is previewed.
                            Assert.Empty(CType(Ctl(f, "bsGrid"), BindingSource).Cast(Of Object))
                            CType(Ctl(f, "txtSearch"), Control).Text = lcFile
                            Click(f, "btnBrowse")
                            Dim loRow = CType(Ctl(f, "bsGrid"), BindingSource).Cast(Of Object).Single()
                            ' OPS is new, and its parent GSF02 resolves to the property's name.
                            Assert.Equal("OPS Operations False Blue Tower", loRow.cDeptCode & " " & loRow.cDeptName & " " & loRow.lExist & " " & loRow.cParentDeptName)
                            Click(f, "btnProcess")
                            ' Process is disabled while the batch runs and enabled again when it
                            ' ends.
                            WaitFor(Function() CType(Ctl(f, "btnProcess"), Control).Enabled)
                        End Sub)
                End Using
            End Sub)
        Finally
            GSMAFrontFixture.Execute("DELETE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = 'GSF02'")
        End Try
        ' R_BulkInsert takes the connection as a SqlConnection, which the stand-in's is not: the batch stops there, nothing loaded
        Assert.Contains("Specified cast is not valid", String.Join("|", _Boxes))
        ' OPS was not written to GSF02.
        Assert.Equal(0L, GSMAFrontFixture.Scalar("SELECT COUNT(*) FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'GSF02' AND CDEPT_CODE = 'OPS'"))
    End Sub

    <Fact>
    Public Sub GSM05005_lists_the_callers_rows_and_stores_a_translation_but_deletes_none()
        Login.R_Logon(GSMAFrontFixture.COMPANY, "admin", "admin123")
        ' Describes the caller's table and fields, with code and description lengths capped at 8
        ' and 60.
        Dim loParam As New GSM05005Front.GSM05005ServiceRef.GSM05005DTO With {._cTableName = "GSM_DEPARTMENT", ._cKeyField1 = "CPROPERTY_ID", ._cKeyValue1 = "GSF01",
                                                                             ._cCodeFields = "CDEPT_CODE", ._cDescField = "CDEPT_NAME", ._nCodeMaxLength = 8, ._nDescMaxLength = 60}
        WithBoxes(DialogResult.Yes, Sub()
            Using loOwner As New R_FormBase
                loOwner.Show()
                ' The dialog is opened through R_FormBase's non-public _OpenDialog with the form
                ' and the parameter.
                Popup(Of GSM05005Front.GSM05005)(Sub() GetType(R_FormBase).GetMethod("_OpenDialog", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loOwner, {New GSM05005Front.GSM05005, loParam, "", ""}),
                    Sub(f)
                        ' The language to translate into, used by the refresh below.
                        CType(Ctl(f, "txtId"), Control).Text = "id"
                        Click(f, "btnRefresh")
                        Dim loGrid = CType(Ctl(f, "gvGSM05005"), R_RadGridView)
                        ' Every GSF01 department is listed, the root and the inactive OLD
                        ' included, ordered by code.
                        Assert.Equal({"FIN Finance", "GSF01 Green Tower", "HRD People", "OLD Archive"}, loGrid.Rows.Select(Function(r) r.Cells("_cCode").Value & " " & r.Cells("_cDescription").Value))
                        loGrid.CurrentRow = loGrid.Rows(0)
                        loGrid.CurrentColumn = loGrid.Columns("_cTranslation")
                        ' BeginEdit and EndEdit come before the value is set.
                        loGrid.BeginEdit()
                        loGrid.EndEdit()
                        loGrid.Rows(0).Cells("_cTranslation").Value = "Keuangan"
                        ' Moving to another row saves the edited one.
                        loGrid.CurrentRow = loGrid.Rows(1)
                        ' Delete is refused and all four rows stay.
                        Assert.False(loGrid.DeleteCurrentRow())
                        Assert.Equal(4, loGrid.Rows.Count)
                        ' a language code typed with a leading space is stored trimmed, as the list reads it
                        CType(Ctl(f, "txtId"), Control).Text = " id"
                        loGrid.CurrentRow = loGrid.Rows(2)
                        loGrid.CurrentColumn = loGrid.Columns("_cTranslation")
                        loGrid.BeginEdit()
                        loGrid.EndEdit()
                        loGrid.Rows(2).Cells("_cTranslation").Value = "Orang"
                        ' Moving to row 3 saves row 2's translation under the trimmed language.
                        loGrid.CurrentRow = loGrid.Rows(3)
                    End Sub)
            End Using
        End Sub)
        ' The key id joins the key value and the code with "|".
        Assert.Equal("Keuangan", GSMAFrontFixture.Scalar("SELECT CTRANSLATION FROM GSB_TRANSLATE WHERE CCOMPANY_ID = 'GSF' AND CTABLE_NAME = 'GSM_DEPARTMENT' AND CLANG_ID = 'id' AND CKEY_ID = 'GSF01|FIN'"))
        Assert.Equal("Orang", GSMAFrontFixture.Scalar("SELECT CTRANSLATION FROM GSB_TRANSLATE WHERE CCOMPANY_ID = 'GSF' AND CTABLE_NAME = 'GSM_DEPARTMENT' AND CLANG_ID = 'id' AND CKEY_ID = 'GSF01|HRD'"))
        ' No translation lock is left behind.
        Assert.Equal(0L, GSMAFrontFixture.Scalar("SELECT COUNT(*) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'GSB_TRANSLATE'"))
    End Sub
End Class
