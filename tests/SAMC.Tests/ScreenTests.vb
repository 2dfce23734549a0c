Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports R_Client
Imports R_FrontEnd

''' <summary>
''' The SAM-C screens under Xvfb against the host of SAMCFixture: SAM01400 opened from the program
''' list, the dialogs that nothing opens in the code created directly. Message boxes are answered
''' and their texts kept.
''' </summary>
<Collection("SAMC")>
Public Class ScreenTests
    ''' <summary>
    ''' Texts of the message boxes that WithBoxes answered, in the order they appeared. xunit makes
    ''' a new instance per test, so each test starts with an empty list and assertions on its count
    ''' or first entry concern that test alone.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)

    ''' <summary>
    ''' The session lives in the logical call context, which xunit does not carry from one test to the next.
    ''' </summary>
    Public Sub New()
        ' Logs on to the fixture's company SCT as admin, whom the fixture gave the ADMIN menu with
        ' SAM01400 on it; every test needs this before a screen calls the host.
        Login.R_Logon(SAMCFixture.COMPANY, "admin", "admin123")
    End Sub

    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread whenever messages are pumped, and a modal
    ''' message box pumps in its own loop, so the tick can answer a box shown from deep inside
    ''' poAction. Each box is found by its type name, its text is read from the private field
    ''' msgbox_text, and its DialogResult is set, which closes a modal form. Leaving the Using
    ''' disposes the timer, so boxes after poAction go unanswered.
    ''' </summary>
    Private Sub WithBoxes(poAction As Action, Optional peAnswer As DialogResult = DialogResult.OK)
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' The matching forms are copied to a list first, as
                                         ' OpenForms can change while boxes are being answered.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             ' Every box in the run gets the same answer; the
                                             ' delete test passes Yes to confirm both deletions.
                                             loBox.DialogResult = peAnswer
                                         Next
                                     End Sub
            loTimer.Start()
            poAction()
        End Using
    End Sub

    ''' <summary>
    ''' Controls.Find searches every nested child; Single throws when the name is missing or used
    ''' twice, so the name must be unique under poForm.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(poForm As Control, pcName As String) As T
        Return CType(poForm.Controls.Find(pcName, True).Single(), T)
    End Function

    ''' <summary>
    ''' Setting Text alone may leave the bound data source unchanged until the control validates;
    ''' Bind writes the value through at once, so a save clicked next sees it.
    ''' </summary>
    Private Shared Sub SetText(poForm As Control, pcName As String, pcText As String)
        Dim loCtl = Find(Of Control)(poForm, pcName)
        loCtl.Text = pcText
        Bind(loCtl)
    End Sub

    ''' <summary>
    ''' Writes every binding of the control into its data source; tests call this after setting
    ''' Value, Checked or SelectedValue directly.
    ''' </summary>
    Private Shared Sub Bind(poCtl As Control)
        For Each loBinding As Binding In poCtl.DataBindings
            loBinding.WriteValue()
        Next
    End Sub

    ''' <summary>
    ''' Calls the control's protected OnClick, which raises Click without the focus or mouse input a
    ''' user's click needs; DoEvents then runs the messages the handler posted. The control is
    ''' looked up twice, once for its type and once as the instance to invoke on.
    ''' </summary>
    Private Shared Sub Click(poForm As Control, pcName As String)
        Find(Of Control)(poForm, pcName).GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(poForm, pcName), {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows poForm with its parameter as the program shows a form (R_Init_From_Master on load).
    ''' </summary>
    Private Shared Function Open(Of T As R_FormBase)(poForm As T, poParameter As Object) As T
        ' The private _Parameter is set before Show, so the load step finds it as it would for a
        ' form the program opens; DoEvents lets messages posted during the load run before the
        ' test reads the controls.
        GetType(R_FormBase).GetField("_Parameter", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(poForm, poParameter)
        poForm.Show()
        Application.DoEvents()
        Return poForm
    End Function

    ''' <summary>
    ''' Opens poTarget as a dialog of a new owner, as R_FormBase does, runs poDrive on it while it is
    ''' modal and returns the dialog's answer and the owner's entity result.
    ''' </summary>
    Private Shared Function Dialog(poTarget As R_FormBase, poParameter As Object, poDrive As Action(Of R_FormBase)) As Tuple(Of DialogResult, Object)
        ' The owner is shown so the dialog has a visible parent. _OpenDialog blocks in a modal
        ' loop, inside which the tick runs poDrive once the target is visible, stopping the timer
        ' first so poDrive runs only once. An exception from poDrive is caught, the dialog is
        ' closed so _OpenDialog can return, and the exception is rethrown here on the test's own
        ' path; the tuple's second item is the owner's _PopUpEntity, read after the dialog has
        ' closed.
        Using loOwner As New R_FormBase, loTimer As New Timer With {.Interval = 100}
            loOwner.Show()
            Dim loFault As Exception = Nothing
            AddHandler loTimer.Tick, Sub()
                                         If Not poTarget.Visible Then Exit Sub
                                         loTimer.Stop()
                                         Try
                                             poDrive(poTarget)
                                         Catch ex As Exception
                                             loFault = ex
                                             poTarget.Close()
                                         End Try
                                     End Sub
            loTimer.Start()
            Dim leResult = CType(GetType(R_FormBase).GetMethod("_OpenDialog", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loOwner, {poTarget, poParameter, "", ""}), DialogResult)
            If loFault IsNot Nothing Then Throw loFault
            Return Tuple.Create(leResult, GetType(R_FormBase).GetField("_PopUpEntity", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loOwner))
        End Using
    End Function

    ''' <summary>
    ''' Clicks the dialog's batch save and waits for the message box that ends the batch (its process runs on a worker).
    ''' </summary>
    Private Sub SaveBatch(poForm As Control)
        ' The count before the click marks where this batch's box will land. The loop pumps
        ' messages every 50 ms so that the WithBoxes timer can answer and record the closing box.
        ' It stops after 60 seconds without failing, which leaves a batch that never ended to the
        ' test's own assertions on _Boxes.
        Dim lnBoxes = _Boxes.Count
        Click(poForm, "btnSaveBatch")
        Dim ldEnd = Now.AddSeconds(60)
        Do While _Boxes.Count = lnBoxes AndAlso Now < ldEnd
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Logs pcUser on in the login window with pcOld, which is refused as expired; the change the window
    ''' then opens is given pcNew.
    ''' </summary>
    Private Shared Sub ChangeAtLogin(pcUser As String, pcOld As String, pcNew As String)
        ' AcceptButton is an IButtonControl; the cast reaches its protected OnClick the same way
        ' Click does, so the form's own accept handler runs.
        Dim Accept = Sub(poForm As Form) CType(poForm.AcceptButton, Control).GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(poForm.AcceptButton, {EventArgs.Empty})
        ' Tick runs on the UI thread inside whatever modal loop the login's accept handler enters,
        ' so the tick can fill ChangePass before Accept(loLogin) returns: the old password goes in
        ' once and the new one twice.
        Using loLogin As New Login, loTimer As New Timer With {.Interval = 100}
            AddHandler loTimer.Tick, Sub()
                                         Dim loChange = Application.OpenForms.OfType(Of ChangePass)().FirstOrDefault()
                                         If loChange Is Nothing OrElse Not loChange.Visible Then Exit Sub
                                         loTimer.Stop()
                                         For Each loField In {"_Old", "_New", "_Confirm"}
                                             CType(GetType(ChangePass).GetField(loField, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loChange), Control).Text = If(loField = "_Old", pcOld, pcNew)
                                         Next
                                         Accept(loChange)
                                     End Sub
            loTimer.Start()
            loLogin.Show()
            ' The login window's private text boxes are set by reflection to the fixture's
            ' company, the user and the old password.
            For Each loField In {("txtCompanyId", SAMCFixture.COMPANY), ("txtUserId", pcUser), ("txtPassword", pcOld)}
                CType(GetType(Login).GetField(loField.Item1, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loLogin), Control).Text = loField.Item2
            Next
            Accept(loLogin)
            ' The login refused the expired password, so the window's result is not OK even though
            ' the change went through; the refusal's box reaches _Boxes through the caller's
            ' WithBoxes.
            Assert.NotEqual(DialogResult.OK, loLogin.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub SAM01400_from_the_program_list_shows_and_edits_the_system_parameters()
        ' The old value is read straight from GST_PARAMETER so that the Finally can write it back
        ' whatever the test leaves behind.
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
        Try
            WithBoxes(Sub()
                          Using loMain As New MainForm
                              loMain.Show()
                              Application.DoEvents()
                              ' SAM01400 is on the program list through the fixture's
                              ' SAM_MENU_PROGRAM row, and the item's Tag holds the ProgramDTO that
                              ' R_OpenProgram needs.
                              Dim loItem = loMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = "SAM01400")
                              Dim loForm = loMain.R_OpenProgram(CType(loItem.Tag, AccessButtonBack.ProgramDTO))
                              Application.DoEvents()
                              Dim loCheck = Find(Of R_RadCheckBox)(loForm, "rrcbChooseCompanyAtLoginPage")
                              ' The shown state matches the loaded parameters: the company choice
                              ' at login is on but cannot be changed, and the by-user policy is
                              ' picked.
                              Assert.True(loCheck.Checked)
                              Assert.False(loCheck.Enabled)
                              Assert.True(Find(Of R_RadRadioButton)(loForm, "rrrbByUser").IsChecked)

                              ' Edit, pick by company, then save; the stored policy changes while
                              ' ChooseCompanyAtLoginPage keeps its value.
                              Click(loForm, "R_Edit1")
                              Find(Of R_RadRadioButton)(loForm, "rrrbByCompany").IsChecked = True
                              Click(loForm, "R_Save1")
                              Assert.Equal("bycompany", SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
                              Assert.Equal("true", SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'ChooseCompanyAtLoginPage'"))
                              loForm.Close()
                          End Using
                      End Sub)
            ' No message box may appear anywhere in the run.
            Assert.Empty(_Boxes)
        Finally
            ' Only the policy parameter needs restoring, since the save left the other one as it
            ' was.
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & lcOld & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
        End Try
    End Sub

    <Fact>
    Public Sub GST0200_docked_in_SAM01400_edits_the_policy_and_refuses_an_empty_length()
        ' The general policy table holds the one row, so this scalar and the restore in the
        ' Finally need no key.
        Dim lnOld = CInt(SAMCFixture.Scalar("SELECT IMINIMUM_PASSWORD_LENGTH FROM GST_GENERAL_SECURITY_POLICY"))
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New SAM01400Front.SAM01400, Nothing)
                              ' The docked GST0200 sits on its own form, so every open form is
                              ' searched; Distinct counts only once a control that more than one
                              ' search returns, and Single then requires exactly one.
                              Dim loLength = Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.Find("rrseMinimumPasswordLength", True)).OfType(Of R_RadSpinEditor).Distinct().Single()
                              ' The spin editor's own form is the policy form whose Edit and Save
                              ' buttons the test clicks.
                              Dim loPolicy = loLength.FindForm()
                              Assert.Equal(lnOld, CInt(loLength.Value))
                              Click(loPolicy, "R_Edit1")
                              Find(Of R_RadCheckBox)(loPolicy, "rrcbMinimumPasswordLength").Checked = True
                              Bind(Find(Of R_RadCheckBox)(loPolicy, "rrcbMinimumPasswordLength"))
                              ' A length of 0 with the tick set must be refused: the row keeps the
                              ' old length and the refusal is the first text in _Boxes. Then 9 is
                              ' saved by a second click of Save without another Edit, so the
                              ' refused save left the form in edit mode.
                              loLength.Value = 0
                              Bind(loLength)
                              Click(loPolicy, "R_Save1")
                              Assert.Equal(lnOld, CInt(SAMCFixture.Scalar("SELECT IMINIMUM_PASSWORD_LENGTH FROM GST_GENERAL_SECURITY_POLICY")))
                              loLength.Value = 9
                              Bind(loLength)
                              Click(loPolicy, "R_Save1")
                              Assert.Equal(9, CInt(SAMCFixture.Scalar("SELECT IMINIMUM_PASSWORD_LENGTH FROM GST_GENERAL_SECURITY_POLICY")))
                          End Using
                      End Sub)
            Assert.Contains("Minimum password length must be more than 0.", _Boxes.First())
        Finally
            ' Restores the length read before the test.
            SAMCFixture.Execute("UPDATE GST_GENERAL_SECURITY_POLICY SET IMINIMUM_PASSWORD_LENGTH = " & lnOld)
        End Try
    End Sub

    <Fact>
    Public Sub GST01100_returns_the_preset_approver_and_refuses_a_typed_user_without_the_right()
        ' Both codes use option 1 in SCT; ZAP1's listed approver is admin and ZAP2's is another
        ' user, so admin has the right only for ZAP1.
        SAMCFixture.Execute("INSERT INTO GSM_ACTIVITY_APPROVAL (CCOMPANY_ID, CAPPROVAL_CODE, IAPPROVAL_OPTION) VALUES ('SCT', 'ZAP1', 1), ('SCT', 'ZAP2', 1)")
        SAMCFixture.Execute("INSERT INTO GSX_ACTAPPV_USER (CCOMPANY_ID, CAPPROVAL_CODE, CAPPROVAL_USER) VALUES ('SCT', 'ZAP1', 'admin'), ('SCT', 'ZAP2', 'zsc9')")
        Try
            WithBoxes(Sub()
                          ' The parameter is an anonymous object whose fields the dialog reads by
                          ' name; this first call drives the case where the logged-on admin is the
                          ' preset approver.
                          Dim loPreset = Dialog(New GST01100Front.GST01100, New With {._cApprovalCode = "ZAP1", ._cCompanyId = "SCT"},
                                                Sub(f)
                                                    ' With a preset approver the dialog fills the user
                                                    ' box itself, disables it and shows the code in the
                                                    ' description box, and Process closes the dialog
                                                    ' with OK.
                                                    Assert.Equal({"admin", "False", "ZAP1"}, {Find(Of Control)(f, "txtUserId").Text, Find(Of Control)(f, "txtUserId").Enabled.ToString(), Find(Of Control)(f, "txtApprovalDesc").Text})
                                                    Click(f, "btnProcess")
                                                End Sub)
                          Assert.Equal(DialogResult.OK, loPreset.Item1)
                          ' Item2 is late-bound, so the approver returned to the owner is read by
                          ' field name.
                          Assert.Equal("admin", CStr(loPreset.Item2._cApprovalUser))
                          Assert.Empty(_Boxes)
                          ' For ZAP2 admin types its own id and correct password; Process is
                          ' refused with a box and the dialog stays open, so Cancel is what closes
                          ' it.
                          Dim loTyped = Dialog(New GST01100Front.GST01100, New With {._cApprovalCode = "ZAP2", ._cCompanyId = "SCT"},
                                               Sub(f)
                                                   SetText(f, "txtUserId", "admin")
                                                   SetText(f, "txtPassword", "admin123")
                                                   Click(f, "btnProcess")
                                                   Click(f, "btnCancel")
                                               End Sub)
                          Assert.Equal(DialogResult.Cancel, loTyped.Item1)
                      End Sub)
            ' The refusal is the only box across both dialogs.
            Assert.Contains("This user may not give this approval.", _Boxes.Single())
        Finally
            ' Deleting by company clears both codes' rows.
            SAMCFixture.Execute("DELETE FROM GSM_ACTIVITY_APPROVAL WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'SCT'")
        End Try
    End Sub

    <Fact>
    Public Sub MyProfile_shows_and_keeps_the_stored_culture_edits_the_own_name_refuses_a_bad_email_and_a_password_against_the_company_s_policy_and_changes_it()
        ' The user's name, e-mail, password hash and the policy parameter are read first so that
        ' the Finally can put each one back.
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'admin'"))
        Dim lcOldEmail = CStr(SAMCFixture.Scalar("SELECT CEMAIL_ADDRESS FROM SAM_USER WHERE CUSER_ID = 'admin'"))
        Dim lcOldPwd = CStr(SAMCFixture.Scalar("SELECT CPWD FROM SAM_USER WHERE CUSER_ID = 'admin'"))
        Dim lcOldPolicy = CStr(SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
        ' SCT's exception (GST0210): at least 8 characters with an uppercase letter, a number and a special character.
        SAMCFixture.Execute("INSERT INTO GST_COMPANY_SECURITY_POLICY (CCOMPANY_ID, LMINIMUM_PASSWORD_LENGTH, IMINIMUM_PASSWORD_LENGTH, LCOMPLEXITY, LINCLUDE_LETTER, LINCLUDE_UPPERCASE, LINCLUDE_NUMBER, LINCLUDE_SPECIAL_CHARACTER) VALUES ('SCT', 1, 8, 1, 1, 1, 1, 1)")
        ' Under bycompany the SCT exception inserted above is the policy for admin, who is logged
        ' on to SCT, so the password rules checked below come from it.
        SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = 'bycompany' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
        ' The culture is set in the table directly, so the screen must show a stored value rather
        ' than a default.
        SAMCFixture.Execute("UPDATE SAM_USER SET CCULTURE_ID = 'id' WHERE CUSER_ID = 'admin'")
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New MyProfileFront.MyProfile, Nothing)
                              Assert.Equal(lcOld, Find(Of Control)(loForm, "txtUsername").Text)
                              ' The stored culture is shown and kept by a save of the name; a picked one is stored.
                              Dim loCulture = Find(Of R_RadDropDownList)(loForm, "cmbCultureUI")
                              ' Worked case: SelectedValue is the culture code and Text the shown
                              ' name, joined by a space.
                              Assert.Equal("id Indonesian", loCulture.SelectedValue & " " & loCulture.Text)
                              Click(loForm, "R_Edit1")
                              SetText(loForm, "txtUsername", "Admin Renamed")
                              ' A text that is not shaped like an address is refused, and nothing
                              ' is saved, not even the valid new name.
                              SetText(loForm, "txtEmail", "not an address")
                              Click(loForm, "R_Save1")
                              Assert.Equal(lcOld, SAMCFixture.Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                              ' a well-formed address over 100 characters is refused with its own mark on the box
                              SetText(loForm, "txtEmail", New String("a"c, 95) & "@example.com")
                              Click(loForm, "R_Save1")
                              ' errProvider is found by reflection whether it is public or not;
                              ' the mark is read from the ErrorProvider for the e-mail box, and
                              ' the name is still unsaved.
                              Assert.Equal("E-mail may not be longer than 100 characters.", CType(loForm.GetType().GetProperty("errProvider", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(loForm), ErrorProvider).GetError(Find(Of Control)(loForm, "txtEmail")))
                              Assert.Equal(lcOld, SAMCFixture.Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                              SetText(loForm, "txtEmail", "admin@example.com")
                              ' With a valid address the save stores the name and e-mail and keeps
                              ' the stored culture, as the joined check shows.
                              Click(loForm, "R_Save1")
                              Assert.Equal("Admin Renamed admin@example.com id", SAMCFixture.Scalar("SELECT CONCAT(CUSER_NAME, ' ', CEMAIL_ADDRESS, ' ', CCULTURE_ID) FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                              Click(loForm, "R_Edit1")
                              ' After a new Edit the picked culture is written into its binding
                              ' and stored.
                              loCulture.SelectedValue = "en"
                              Bind(loCulture)
                              Click(loForm, "R_Save1")
                              Assert.Equal("en", SAMCFixture.Scalar("SELECT CCULTURE_ID FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                              ' The change-password button's own handler picks R_FrontEnd.ChangePass and the user; the new password is typed there.
                              Dim laArgs As Object() = {Nothing, Nothing}
                              ' The handler is invoked with two Nothing arguments and fills them
                              ' with the dialog form and its parameter, which Dialog then opens as
                              ' R_FormBase would.
                              loForm.GetType().GetMethod("btnPopupChangePass_R_Before_Open_Form", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loForm, laArgs)
                              Assert.Equal(DialogResult.OK, Dialog(CType(laArgs(0), R_FormBase), laArgs(1),
                                                                   Sub(f)
                                                                       ' Worked case: the first candidate has 3 characters,
                                                                       ' no uppercase letter and no special character, so
                                                                       ' it is refused and CPWD still holds the old hash.
                                                                       ' The second has 12 characters with an uppercase
                                                                       ' letter, digits and a special character, so it is
                                                                       ' accepted and the dialog closes with OK.
                                                                       For Each lcNew In {"ab1", "Zx9mqe7kp2w!"}
                                                                           For Each loField In {"_Old", "_New", "_Confirm"}
                                                                               CType(GetType(ChangePass).GetField(loField, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Control).Text = If(loField = "_Old", "admin123", lcNew)
                                                                           Next
                                                                           CType(f.AcceptButton, Control).GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.AcceptButton, {EventArgs.Empty})
                                                                           If lcNew = "ab1" Then Assert.Equal(lcOldPwd, SAMCFixture.Scalar("SELECT CPWD FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                                                                       Next
                                                                   End Sub).Item1)
                          End Using
                      End Sub)
            ' The single box lists one line per broken rule; the text after each line's " - "
            ' separator is compared, and it matches the three rules the first candidate broke, in
            ' that order.
            Assert.Equal({"The new password must be at least 8 characters long.", "The new password must contain an uppercase letter.", "The new password must contain a special character."},
                         _Boxes.Single().Split({Environment.NewLine}, StringSplitOptions.None).Select(Function(x) x.Substring(x.IndexOf(" - ") + 3)))
            ' The stored hash is the accepted password hashed with the user id admin as the second
            ' argument.
            Assert.Equal(R_Common.R_Utility.HashPassword("Zx9mqe7kp2w!", "admin"), SAMCFixture.Scalar("SELECT CPWD FROM SAM_USER WHERE CUSER_ID = 'admin'"))
        Finally
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & lcOldPolicy & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            SAMCFixture.Execute("DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("UPDATE SAM_USER SET CUSER_NAME = '" & lcOld & "', CEMAIL_ADDRESS = '" & lcOldEmail & "', CPWD = '" & lcOldPwd & "', CCULTURE_ID = NULL WHERE CUSER_ID = 'admin'")
            ' History rows other than the one with the old hash are removed, so the change made
            ' here leaves no entry behind.
            SAMCFixture.Execute("DELETE FROM SAM_USER_PASSWORD_HISTORY WHERE CUSER_ID = 'admin' AND CPWD <> '" & lcOldPwd & "'")
        End Try
    End Sub

    <Fact>
    Public Sub CompanyPlatform_lists_a_company_s_platforms_and_edits_one_under_a_lock()
        ' ZPT is SCT's only platform row, so the grid must show exactly one row.
        SAMCFixture.Execute("INSERT INTO SAX_COMPANY_PLATFORM (CCOMPANY_ID, CPLATFORM_TYPE, CPLATFORM_ID, CASSEMBLY_NAME) VALUES ('SCT', 'ZPT', 'ZP1', 'A.dll')")
        Dim lnLocked As Integer
        Try
            WithBoxes(Sub()
                          ' The parameter names the company whose platforms the form lists.
                          Using loForm = Open(New SAM01000Front.CompanyPlatform, "SCT")
                              Dim loGv = Find(Of R_RadGridView)(loForm, "gvPlatform")
                              Assert.Equal({"ZPT ZP1"}, loGv.Rows.Cast(Of Object).Select(Function(r) r.Cells("CPLATFORM_TYPE").Value & " " & r.Cells("CPLATFORM_ID").Value))
                              Assert.Equal({"Add", "Edit", "Delete", "Save", "Cancel"}, {"btnAdd", "btnEdit", "btnDelete", "btnSave", "btnCancel"}.Select(Function(c) Find(Of Control)(loForm, c).Text))
                              ' The lock rows for SAX_COMPANY_PLATFORM are counted while the edit
                              ' is open, and the count is asserted after the run: 1 during the
                              ' edit and 0 after Save, so the save releases the lock the edit
                              ' took.
                              Click(loForm, "btnEdit")
                              lnLocked = CInt(SAMCFixture.Scalar("SELECT COUNT(1) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAX_COMPANY_PLATFORM'"))
                              SetText(loForm, "txtAssemblyName", "B.dll")
                              Click(loForm, "btnSave")
                          End Using
                      End Sub)
            Assert.Empty(_Boxes)
            Assert.Equal(1, lnLocked)
            ' Worked case: the joined text puts the saved assembly name and the lock count side by
            ' side, so a single query shows both the stored edit and the lock count of 0.
            Assert.Equal("B.dll 0", SAMCFixture.Scalar("SELECT CONCAT(CASSEMBLY_NAME, ' ', (SELECT COUNT(1) FROM SAM_USER_LOCKING WHERE CTABLE_NAME = 'SAX_COMPANY_PLATFORM')) FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = 'SCT'"))
        Finally
            SAMCFixture.Execute("DELETE FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = 'SCT'")
        End Try
    End Sub

    <Fact>
    Public Sub GST0220_and_CompanyPlatform_show_the_next_record_after_deleting_one_that_is_not_the_last()
        ' Deleting admin's exception, the record the form shows, must bring up appr1's with 60
        ' days.
        SAMCFixture.Execute("INSERT INTO GST_USER_SECURITY_POLICY (CUSER_ID, LMAXIMUM_PASSWORD_AGE, CMAXIMUM_PASSWORD_AGE_OPTION, IMAXIMUM_PASSWORD_AGE_DAYS) VALUES ('admin', 1, 'days', 30), ('appr1', 1, 'days', 60)")
        SAMCFixture.Execute("INSERT INTO SAX_COMPANY_PLATFORM (CCOMPANY_ID, CPLATFORM_TYPE, CPLATFORM_ID, CASSEMBLY_NAME) VALUES ('SCT', 'ZPT', 'ZP1', 'A.dll'), ('SCT', 'ZPU', 'ZP2', 'B.dll')")
        Dim loShown As New List(Of String)
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New SAM01400Front.GST0220, Nothing)
                              ' WithBoxes answers the delete confirmation with Yes; the record
                              ' then shown is read together with whether Edit and Delete are still
                              ' enabled.
                              Click(loForm, "R_Delete1")
                              loShown.Add(Find(Of R_RadSpinEditor)(loForm, "rrsePasswordExpirationAfter").Value & " " & Find(Of Control)(loForm, "R_Edit1").Enabled & " " & Find(Of Control)(loForm, "R_Delete1").Enabled)
                          End Using
                          ' Same case on the platform form: ZP1 is deleted, and ZP2 must be shown
                          ' with its buttons enabled.
                          Using loForm = Open(New SAM01000Front.CompanyPlatform, "SCT")
                              Click(loForm, "btnDelete")
                              loShown.Add(Find(Of Control)(loForm, "txtPlatformID").Text & " " & Find(Of Control)(loForm, "btnEdit").Enabled & " " & Find(Of Control)(loForm, "btnDelete").Enabled)
                          End Using
                      End Sub, DialogResult.Yes)
            ' One confirmation box per deletion.
            Assert.Equal(2, _Boxes.Count)
            Assert.Equal({"60 True True", "ZP2 True True"}, loShown)
            ' GROUP_CONCAT over what remains gives appr1 and ZPU, so admin's exception and the ZPT
            ' platform were the ones deleted.
            Assert.Equal("appr1 ZPU", SAMCFixture.Scalar("SELECT CONCAT((SELECT GROUP_CONCAT(CUSER_ID) FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID IN ('admin', 'appr1')), ' ', (SELECT GROUP_CONCAT(CPLATFORM_TYPE) FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = 'SCT'))"))
        Finally
            SAMCFixture.Execute("DELETE FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID IN ('admin', 'appr1')")
            SAMCFixture.Execute("DELETE FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = 'SCT'")
        End Try
    End Sub

    <Fact>
    Public Sub GST0200_details_edit_company_and_user_exceptions_with_the_history_tick()
        ' SCT's exception starts with a minimum length of 6, and admin's user exception with 30
        ' days.
        SAMCFixture.Execute("INSERT INTO GST_COMPANY_SECURITY_POLICY (CCOMPANY_ID, LMINIMUM_PASSWORD_LENGTH, IMINIMUM_PASSWORD_LENGTH, CMAXIMUM_PASSWORD_AGE_OPTION) VALUES ('SCT', 1, 6, 'days')")
        SAMCFixture.Execute("INSERT INTO GST_USER_SECURITY_POLICY (CUSER_ID, LMAXIMUM_PASSWORD_AGE, CMAXIMUM_PASSWORD_AGE_OPTION, IMAXIMUM_PASSWORD_AGE_DAYS) VALUES ('admin', 1, 'days', 30)")
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New SAM01400Front.GST0210, Nothing)
                              ' The items are late-bound, so the company id is read by field name.
                              Assert.Contains("SCT", Find(Of R_RadDropDownList)(loForm, "rrddlCompany").Items.Cast(Of Object).Select(Function(x) CStr(x._CCOMPANY_ID)))
                              ' a tick's text is shown whole
                              Dim loTick = Find(Of R_RadCheckBox)(loForm, "rrcbUppercase")
                              ' The tick must be at least as wide as its measured text plus the
                              ' check glyph, so no part of the text is cut; the tick's text is the
                              ' assertion message.
                              Assert.True(loTick.Width >= TextRenderer.MeasureText(loTick.Text, loTick.Font).Width + SystemInformation.MenuCheckSize.Width, loTick.Text)
                              Click(loForm, "R_Edit1")
                              ' the length typed and the box left, the history count stepped with its arrow, then Save clicked
                              TypeKeys(Find(Of R_RadSpinEditor)(loForm, "rrseMinimumPasswordLength"), "12")
                              Find(Of R_RadCheckBox)(loForm, "rrcbEnforcePasswordHistoryFor").Focus()
                              Find(Of R_RadCheckBox)(loForm, "rrcbEnforcePasswordHistoryFor").Checked = True
                              Bind(Find(Of R_RadCheckBox)(loForm, "rrcbEnforcePasswordHistoryFor"))
                              ' Worked case: the count is set to 2 and written through, then
                              ' UpButton steps it to 3, the value the saved row must hold.
                              Find(Of R_RadSpinEditor)(loForm, "rrseEnforcePasswordHistoryFor").Value = 2
                              Bind(Find(Of R_RadSpinEditor)(loForm, "rrseEnforcePasswordHistoryFor"))
                              Find(Of R_RadSpinEditor)(loForm, "rrseEnforcePasswordHistoryFor").UpButton()
                              ' Focus moves to Save before the click, so the editor used last
                              ' gives up its value as it would on a user's click.
                              Find(Of Control)(loForm, "R_Save1").Focus()
                              Click(loForm, "R_Save1")
                          End Using
                          ' Worked case: length 12, the history tick stored as 1 and the count 3,
                          ' joined by spaces.
                          Assert.Equal("12 1 3", SAMCFixture.Scalar("SELECT CONCAT(IMINIMUM_PASSWORD_LENGTH, ' ', LENFORCE_PASSWORD_HISTORY, ' ', IENFORCE_PASSWORD_HISTORY) FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'"))
                          ' a day-of-month expiry switched back to a number of days while editing
                          SAMCFixture.Execute("UPDATE GST_COMPANY_SECURITY_POLICY SET LMAXIMUM_PASSWORD_AGE = 1, CMAXIMUM_PASSWORD_AGE_OPTION = 'daysofmonth', IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH = 15, IMAXIMUM_PASSWORD_AGE_MONTH = 1, CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = '20240315' WHERE CCOMPANY_ID = 'SCT'")
                          ' A new form reads the row just changed in the table; picking the
                          ' after-days option and saving must store the option days.
                          Using loForm = Open(New SAM01400Front.GST0210, Nothing)
                              Click(loForm, "R_Edit1")
                              Find(Of R_RadRadioButton)(loForm, "rrrbPasswordExpirationAfter").IsChecked = True
                              Click(loForm, "R_Save1")
                          End Using
                          Assert.Equal("days", SAMCFixture.Scalar("SELECT CMAXIMUM_PASSWORD_AGE_OPTION FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'"))
                          Using loForm = Open(New SAM01400Front.GST0220, Nothing)
                              ' Only admin's exception exists, so the grid has just that row; the
                              ' edit changes its days to 45.
                              Assert.Equal({"admin"}, Find(Of R_RadGridView)(loForm, "R_RadGridView1").Rows.Select(Function(r) CStr(r.DataBoundItem._CUSER_ID)))
                              Click(loForm, "R_Edit1")
                              Find(Of R_RadSpinEditor)(loForm, "rrsePasswordExpirationAfter").Value = 45
                              Bind(Find(Of R_RadSpinEditor)(loForm, "rrsePasswordExpirationAfter"))
                              Click(loForm, "R_Save1")
                          End Using
                          Assert.Equal(45, CInt(SAMCFixture.Scalar("SELECT IMAXIMUM_PASSWORD_AGE_DAYS FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID = 'admin'")))
                      End Sub)
            ' No box may appear in any of the three edits.
            Assert.Empty(_Boxes)
        Finally
            SAMCFixture.Execute("DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("DELETE FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID = 'admin'")
        End Try
    End Sub

    <Fact>
    Public Sub MultipleUser_previews_a_workbook_marking_existing_users_and_saves_the_new_ones_with_their_password_mail()
        ' The embedded template is copied to a temporary file; it is then opened as a zip with an
        ' xl/worksheets part, so the file is an Open XML workbook whatever its extension.
        Dim lcFile = Path.Combine(Path.GetTempPath(), "samc_users.xls")
        Using loTemplate = GetType(SAM01200Front.MultipleUser).Assembly.GetManifestResourceStream("SAM01200Front.Template_USER.xls"), loOut = File.Create(lcFile)
            loTemplate.CopyTo(loOut)
        End Using
        Using loZip As New ZipArchive(File.Open(lcFile, FileMode.Open), ZipArchiveMode.Update)
            Dim lcSheet As String
            Using loReader As New StreamReader(loZip.GetEntry("xl/worksheets/sheet1.xml").Open())
                lcSheet = loReader.ReadToEnd()
            End Using
            ' The sheet entry is deleted and created anew under the same name, holding the old
            ' text with the rows added before the closing sheetData tag.
            loZip.GetEntry("xl/worksheets/sheet1.xml").Delete()
            ' Worked case: admin at index 0 becomes row 2 with cells A2 to E2 (ChrW(65) is A),
            ' holding the id, the id followed by " name", Staff, the mail address and en, each as
            ' an inline string; zmu1 becomes row 3 in the same way.
            Dim lcRows = String.Concat({"admin", "zmu1"}.Select(Function(u, i) "<row r=""" & (i + 2) & """>" & String.Concat({u, u & " name", "Staff", u & "@localhost", "en"}.Select(
                Function(v, j) "<c r=""" & ChrW(65 + j) & (i + 2) & """ t=""inlineStr""><is><t>" & v & "</t></is></c>")) & "</row>"))
            Using loWriter As New StreamWriter(loZip.CreateEntry("xl/worksheets/sheet1.xml").Open())
                loWriter.Write(lcSheet.Replace("</sheetData>", lcRows & "</sheetData>"))
            End Using
        End Using
        Try
            WithBoxes(Sub()
                          ' The parameter lists the users the caller already knows; admin is on it
                          ' and zmu1 is not.
                          Using loForm = Open(New SAM01200Front.MultipleUser, New List(Of SAM01200Front.SAM01200ServiceRef.SAM01200UserDTO) From {New SAM01200Front.SAM01200ServiceRef.SAM01200UserDTO With {._CUSER_ID = "admin"}})
                              SetText(loForm, "txtPath", lcFile)
                              Click(loForm, "btnLoad")
                              ' LFLAG marks a loaded row whose user is on that list.
                              Assert.Equal({"admin True", "zmu1 False"}, Find(Of R_RadGridView)(loForm, "gvUser").Rows.Select(Function(r) r.Cells("CUSER_ID").Value & " " & r.Cells("LFLAG").Value))
                              SaveBatch(loForm)
                          End Using
                      End Sub)
            ' The batch ends with exactly one box.
            Assert.Equal("Process complete.", _Boxes.Single())
            Assert.Equal("zmu1 name", SAMCFixture.Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'zmu1'"))
            ' admin keeps its name, so the marked row is not saved over, and only zmu1 is created.
            Assert.Equal(0, CInt(SAMCFixture.Scalar("SELECT COUNT(1) FROM SAM_USER WHERE CUSER_ID = 'admin' AND CUSER_NAME = 'admin name'")))
            ' The outbox row is found by its recipient; its body names the user and has no
            ' placeholder left where the password goes.
            Dim lcBody = CStr(SAMCFixture.Scalar("SELECT CEMAIL_BODY FROM GST_EMAIL_OUTBOX WHERE CEMAIL_TO = 'zmu1@localhost'"))
            Assert.Contains("Username : zmu1", lcBody)
            Assert.DoesNotContain("{2}", lcBody)
        Finally
            SAMCFixture.Execute("DELETE FROM SAM_USER WHERE CUSER_ID = 'zmu1'")
            SAMCFixture.Execute("DELETE FROM SAM_USER_COMPANY WHERE CUSER_ID = 'zmu1'")
            SAMCFixture.Execute("DELETE FROM GST_EMAIL_OUTBOX WHERE CEMAIL_TO = 'zmu1@localhost'")
        End Try
    End Sub

    <Fact>
    Public Sub RapidAssignment_assigns_a_ticked_user_and_refuses_past_the_licensed_seats()
        SAMCFixture.Execute("INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CEMAIL_ADDRESS) VALUES ('zra1', 'Rapid One', 'zra1@localhost'), ('zra2', 'Rapid Two', 'zra2@localhost')")
        ' Sets LSELECTED on the row's bound item through late binding, without editing the grid's
        ' cells.
        Dim Tick = Sub(poForm As Control, pcUser As String) Find(Of R_RadGridView)(poForm, "gvUser").Rows.Single(Function(r) r.DataBoundItem._CUSER_ID = pcUser).DataBoundItem._LSELECTED = True
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New SAM01200Front.RapidAssignment, Nothing)
                              ' a save with nothing changed submits nothing and leaves the button usable
                              Click(loForm, "btnSaveBatch")
                              Assert.True(Find(Of Control)(loForm, "btnSaveBatch").Enabled)
                              Assert.Empty(_Boxes)
                              Tick(loForm, "zra1")
                              ' Ticking zra1 and saving produces the first box.
                              SaveBatch(loForm)
                          End Using
                          ' A named-user licence of two seats, now both taken (in place of the licence row the login reads).
                          R_GlobalVar.LicenseMode = "USERNAME"
                          R_GlobalVar.LicenseNumber = 2
                          ' With both seats counted as taken, ticking zra2 must be refused with
                          ' the licence box, which becomes the second text in _Boxes.
                          Using loForm = Open(New SAM01200Front.RapidAssignment, Nothing)
                              Tick(loForm, "zra2")
                              SaveBatch(loForm)
                          End Using
                      End Sub)
            Assert.Equal("Process complete.", _Boxes(0))
            Assert.Contains("The licensed number of users is reached.", _Boxes(1))
            ' Only zra1 ends up assigned to SCT.
            Assert.Equal("zra1", SAMCFixture.Scalar("SELECT GROUP_CONCAT(CUSER_ID) FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'SCT' AND CUSER_ID LIKE 'zra%'"))
        Finally
            ' Clearing the mode undoes the licence set inside the run before later tests log on.
            R_GlobalVar.LicenseMode = ""
            SAMCFixture.Execute("DELETE FROM SAM_USER WHERE CUSER_ID LIKE 'zra%'")
            SAMCFixture.Execute("DELETE FROM SAM_USER_COMPANY WHERE CUSER_ID LIKE 'zra%'")
        End Try
    End Sub

    <Fact>
    Public Sub Login_locks_an_account_at_the_threshold_of_the_policy_SAM01400_selects_or_never_under_none()
        ' The general threshold and the policy parameter are read so that the Finally can put them
        ' back.
        Dim lnOld = CInt(SAMCFixture.Scalar("SELECT IACCOUNT_LOCKOUT_THRESHOLD FROM GST_GENERAL_SECURITY_POLICY"))
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
        ' The general threshold of 2 is what a user without an exception of its own gets, while
        ' bycompany gives SCT's exception.
        SAMCFixture.Execute("UPDATE GST_GENERAL_SECURITY_POLICY SET IACCOUNT_LOCKOUT_THRESHOLD = 2")
        ' SCT's own exception (GST0210) locks at 3.
        SAMCFixture.Execute("INSERT INTO GST_COMPANY_SECURITY_POLICY (CCOMPANY_ID, LACCOUNT_LOCKOUT_THRESHOLD, IACCOUNT_LOCKOUT_THRESHOLD) VALUES ('SCT', 1, 3)")
        For Each lcUser In {"zlg1", "zlg2", "zlg3"}
            ' Each user gets a known password hash and a change date of now, so no password expiry
            ' gets in the way of counting failures.
            SAMCFixture.Execute("INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CPWD, DLAST_UPDATE_PSWD) VALUES ('" & lcUser & "', 'Login test', '" & R_Common.R_Utility.HashPassword("pw1", lcUser) & "', NOW())")
            SAMCFixture.Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('SCT', '" & lcUser & "', 'ADMIN')")
        Next
        ' A set DLOCKOUT_DATE means locked; the user row must exist, since Scalar gives Nothing
        ' for no row and that would count as locked.
        Dim Locked = Function(pcUser As String) Not IsDBNull(SAMCFixture.Scalar("SELECT DLOCKOUT_DATE FROM SAM_USER WHERE CUSER_ID = '" & pcUser & "'"))
        Try
            ' Worked case: each user fails twice under its own setting. zlg1 under byuser has no
            ' exception of its own, so it falls to the general threshold of 2 and is locked. zlg2
            ' under none is never locked, and zlg3 under bycompany has SCT's 3, so it is not
            ' locked until the third failure below.
            For Each loCase In {("zlg1", "byuser"), ("zlg2", "none"), ("zlg3", "bycompany")}
                SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & loCase.Item2 & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
                For lnTry = 1 To 2
                    Assert.Throws(Of R_Common.R_Exception)(Sub() Login.R_Logon(SAMCFixture.COMPANY, loCase.Item1, "wrong"))
                Next
            Next
            Assert.Equal({True, False, False}, {Locked("zlg1"), Locked("zlg2"), Locked("zlg3")})
            Assert.Throws(Of R_Common.R_Exception)(Sub() Login.R_Logon(SAMCFixture.COMPANY, "zlg3", "wrong"))
            Assert.True(Locked("zlg3"))
            ' A locked account is refused even with the right password, and the message names the
            ' user.
            Assert.Contains("The account of zlg1 is locked", Assert.Throws(Of R_Common.R_Exception)(Sub() Login.R_Logon(SAMCFixture.COMPANY, "zlg1", "pw1")).ErrorList.Single().ErrDescp)
            ' Under none, zlg2 logs on with the right password after its two failures.
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = 'none' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            Login.R_Logon(SAMCFixture.COMPANY, "zlg2", "pw1")
        Finally
            SAMCFixture.Execute("UPDATE GST_GENERAL_SECURITY_POLICY SET IACCOUNT_LOCKOUT_THRESHOLD = " & lnOld)
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & lcOld & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            SAMCFixture.Execute("DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("DELETE FROM SAM_USER WHERE CUSER_ID LIKE 'zlg%'")
            SAMCFixture.Execute("DELETE FROM SAM_USER_COMPANY WHERE CUSER_ID LIKE 'zlg%'")
        End Try
    End Sub

    <Fact>
    Public Sub Login_window_has_a_password_expired_by_the_user_exception_over_the_company_s_changed_under_byuser()
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
        ' zlx1's password was changed 10 days before the run.
        SAMCFixture.Execute("INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CPWD, DLAST_UPDATE_PSWD) VALUES ('zlx1', 'Login test', '" & R_Common.R_Utility.HashPassword("pw1", "zlx1") &
                            "', '" & Now.AddDays(-10).ToString("yyyy-MM-dd HH:mm:ss") & "')")
        SAMCFixture.Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('SCT', 'zlx1', 'ADMIN')")
        ' SCT's exception sets no expiration; zlx1's own (GST0220) expires a password after 7 days.
        SAMCFixture.Execute("INSERT INTO GST_COMPANY_SECURITY_POLICY (CCOMPANY_ID) VALUES ('SCT')")
        SAMCFixture.Execute("INSERT INTO GST_USER_SECURITY_POLICY (CUSER_ID, LMAXIMUM_PASSWORD_AGE, CMAXIMUM_PASSWORD_AGE_OPTION, IMAXIMUM_PASSWORD_AGE_DAYS) VALUES ('zlx1', 1, 'days', 7)")
        Try
            ' Under bycompany SCT's exception sets no expiry, so the 10-day-old password still
            ' logs on.
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = 'bycompany' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            Login.R_Logon(SAMCFixture.COMPANY, "zlx1", "pw1")
            ' Under byuser zlx1's own limit of 7 days applies, and 10 days is past it, so the
            ' login window refuses the password and opens the change.
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = 'byuser' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            WithBoxes(Sub() ChangeAtLogin("zlx1", "pw1", "pw2new"))
            ' The expiry box is the only one, and afterwards the new password logs on.
            Assert.Contains("The password of zlx1 has expired", _Boxes.Single())
            Login.R_Logon(SAMCFixture.COMPANY, "zlx1", "pw2new")
        Finally
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & lcOld & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            SAMCFixture.Execute("DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("DELETE FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID = 'zlx1'")
            SAMCFixture.Execute("DELETE FROM SAM_USER WHERE CUSER_ID = 'zlx1'")
            SAMCFixture.Execute("DELETE FROM SAM_USER_COMPANY WHERE CUSER_ID = 'zlx1'")
            ' Removes the history rows the change wrote.
            SAMCFixture.Execute("DELETE FROM SAM_USER_PASSWORD_HISTORY WHERE CUSER_ID = 'zlx1'")
        End Try
    End Sub

    <Fact>
    Public Sub GST0230_from_SAM01400_has_each_user_change_the_password_at_the_next_login_with_or_without_an_expiry()
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
        ' Other test assemblies log on to this database meanwhile: the dates the OK blanks are put back at once.
        Dim loDates = New R_BackEnd.R_Db().SqlExecQuery("SELECT CUSER_ID, DLAST_UPDATE_PSWD FROM SAM_USER WHERE DLAST_UPDATE_PSWD IS NOT NULL")
        Dim Restore = Sub()
                          For Each loRow As DataRow In loDates.Rows
                              SAMCFixture.Execute(String.Format("UPDATE SAM_USER SET DLAST_UPDATE_PSWD = '{0:yyyy-MM-dd HH:mm:ss}' WHERE CUSER_ID = '{1}'", loRow(1), loRow(0)))
                          Next
                      End Sub
        For Each lcUser In {"zfx1", "zfx2"}
            SAMCFixture.Execute("INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CPWD, DLAST_UPDATE_PSWD) VALUES ('" & lcUser & "', 'Force test', '" & R_Common.R_Utility.HashPassword("pw1", lcUser) & "', NOW())")
            SAMCFixture.Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('SCT', '" & lcUser & "', 'ADMIN')")
        Next
        ' SCT's exception (GST0210) sets no expiration; zfx2's own (GST0220) expires a password after 30 days.
        SAMCFixture.Execute("INSERT INTO GST_COMPANY_SECURITY_POLICY (CCOMPANY_ID) VALUES ('SCT')")
        SAMCFixture.Execute("INSERT INTO GST_USER_SECURITY_POLICY (CUSER_ID, LMAXIMUM_PASSWORD_AGE, CMAXIMUM_PASSWORD_AGE_OPTION, IMAXIMUM_PASSWORD_AGE_DAYS) VALUES ('zfx2', 1, 'days', 30)")
        Try
            WithBoxes(Sub()
                          ' The timer answers GST0230 once it is visible: OK blanks the dates,
                          ' Restore puts the captured ones back at once, and the form is closed.
                          Using loMain As New MainForm, loTimer As New Timer With {.Interval = 100}
                              loMain.Show()
                              Application.DoEvents()
                              Dim loForm = loMain.R_OpenProgram(CType(loMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = "SAM01400").Tag, AccessButtonBack.ProgramDTO))
                              Application.DoEvents()
                              ' GST0230 opens from the docked GST0200's Force Expiration button; its OK blanks the dates
                              AddHandler loTimer.Tick, Sub()
                                                           Dim loForce = Application.OpenForms.OfType(Of SAM01400Front.GST0230)().FirstOrDefault()
                                                           If loForce Is Nothing OrElse Not loForce.Visible Then Exit Sub
                                                           loTimer.Stop()
                                                           Click(loForce, "rrbOk")
                                                           Restore()
                                                           loForce.Close()
                                                       End Sub
                              loTimer.Start()
                              ' The docked GST0200 is one of the SAM01400 form's owned forms, so
                              ' the button is looked up there and clicked on its own form.
                              Click(loForm.OwnedForms.SelectMany(Function(f) f.Controls.Find("rdForceExpiration", True)).Single().FindForm(), "rdForceExpiration")
                              loForm.Close()
                          End Using
                          ' Both test users are left without a date.
                          Assert.Equal(0, CInt(SAMCFixture.Scalar("SELECT COUNT(1) FROM SAM_USER WHERE CUSER_ID LIKE 'zfx%' AND DLAST_UPDATE_PSWD IS NOT NULL")))
                          ' under bycompany SCT's exception without expiry, under byuser zfx2's own with it
                          For Each loCase In {("zfx1", "bycompany"), ("zfx2", "byuser")}
                              SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & loCase.Item2 & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
                              ' Worked case: zfx1 under bycompany has SCT's exception without
                              ' expiry, and zfx2 under byuser has its own 30 days. Both are still
                              ' made to change the password at login because their dates are
                              ' blank, and each then logs on with the new password.
                              ChangeAtLogin(loCase.Item1, "pw1", "pw2new")
                              Login.R_Logon(SAMCFixture.COMPANY, loCase.Item1, "pw2new")
                          Next
                      End Sub)
            ' One expiry box per user.
            Assert.Equal(2, _Boxes.Where(Function(x) x.Contains("has expired")).Count())
        Finally
            ' Restore runs again in case the test stopped before OK was clicked; writing back
            ' dates that are already in place changes nothing.
            Restore()
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & lcOld & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
            SAMCFixture.Execute("DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("DELETE FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID = 'zfx2'")
            SAMCFixture.Execute("DELETE FROM SAM_USER WHERE CUSER_ID LIKE 'zfx%'")
            SAMCFixture.Execute("DELETE FROM SAM_USER_COMPANY WHERE CUSER_ID LIKE 'zfx%'")
            SAMCFixture.Execute("DELETE FROM SAM_USER_PASSWORD_HISTORY WHERE CUSER_ID LIKE 'zfx%'")
        End Try
    End Sub
End Class
