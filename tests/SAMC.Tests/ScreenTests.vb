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
    Private ReadOnly _Boxes As New List(Of String)

    Private Shared _LoggedOn As Boolean

    Public Sub New()
        If _LoggedOn Then Exit Sub
        Login.R_Logon(SAMCFixture.COMPANY, "admin", "admin123")
        _LoggedOn = True
    End Sub

    Private Sub WithBoxes(poAction As Action)
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             loBox.DialogResult = DialogResult.OK
                                         Next
                                     End Sub
            loTimer.Start()
            poAction()
        End Using
    End Sub

    Private Shared Function Find(Of T As Control)(poForm As Control, pcName As String) As T
        Return CType(poForm.Controls.Find(pcName, True).Single(), T)
    End Function

    Private Shared Sub SetText(poForm As Control, pcName As String, pcText As String)
        Dim loCtl = Find(Of Control)(poForm, pcName)
        loCtl.Text = pcText
        Bind(loCtl)
    End Sub

    Private Shared Sub Bind(poCtl As Control)
        For Each loBinding As Binding In poCtl.DataBindings
            loBinding.WriteValue()
        Next
    End Sub

    Private Shared Sub Click(poForm As Control, pcName As String)
        Find(Of Control)(poForm, pcName).GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(poForm, pcName), {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows poForm with its parameter as the program shows a form (R_Init_From_Master on load).
    ''' </summary>
    Private Shared Function Open(Of T As R_FormBase)(poForm As T, poParameter As Object) As T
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

    <Fact>
    Public Sub SAM01400_from_the_program_list_shows_and_edits_the_system_parameters()
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
        Try
            WithBoxes(Sub()
                          Using loMain As New MainForm
                              loMain.Show()
                              Application.DoEvents()
                              Dim loItem = loMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = "SAM01400")
                              Dim loForm = loMain.R_OpenProgram(CType(loItem.Tag, AccessButtonBack.ProgramDTO))
                              Application.DoEvents()
                              Dim loCheck = Find(Of R_RadCheckBox)(loForm, "rrcbChooseCompanyAtLoginPage")
                              Assert.True(loCheck.Checked)
                              Assert.False(loCheck.Enabled)
                              Assert.True(Find(Of R_RadRadioButton)(loForm, "rrrbByUser").IsChecked)

                              Click(loForm, "R_Edit1")
                              Find(Of R_RadRadioButton)(loForm, "rrrbByCompany").IsChecked = True
                              Click(loForm, "R_Save1")
                              Assert.Equal("bycompany", SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'"))
                              Assert.Equal("true", SAMCFixture.Scalar("SELECT CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID = 'ChooseCompanyAtLoginPage'"))
                              loForm.Close()
                          End Using
                      End Sub)
            Assert.Empty(_Boxes)
        Finally
            SAMCFixture.Execute("UPDATE GST_PARAMETER SET CPARAMETER_VALUE = '" & lcOld & "' WHERE CPARAMETER_ID = 'SecurityAndAccountPolicy'")
        End Try
    End Sub

    <Fact>
    Public Sub GST0200_docked_in_SAM01400_edits_the_policy_and_refuses_an_empty_length()
        Dim lnOld = CInt(SAMCFixture.Scalar("SELECT IMINIMUM_PASSWORD_LENGTH FROM GST_GENERAL_SECURITY_POLICY"))
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New SAM01400Front.SAM01400, Nothing)
                              Dim loLength = Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.Find("rrseMinimumPasswordLength", True)).OfType(Of R_RadSpinEditor).Distinct().Single()
                              Dim loPolicy = loLength.FindForm()
                              Assert.Equal(lnOld, CInt(loLength.Value))
                              Click(loPolicy, "R_Edit1")
                              Find(Of R_RadCheckBox)(loPolicy, "rrcbMinimumPasswordLength").Checked = True
                              Bind(Find(Of R_RadCheckBox)(loPolicy, "rrcbMinimumPasswordLength"))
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
            SAMCFixture.Execute("UPDATE GST_GENERAL_SECURITY_POLICY SET IMINIMUM_PASSWORD_LENGTH = " & lnOld)
        End Try
    End Sub

    <Fact>
    Public Sub GST01100_returns_the_preset_approver_and_refuses_a_typed_user_without_the_right()
        SAMCFixture.Execute("INSERT INTO GSM_ACTIVITY_APPROVAL (CCOMPANY_ID, CAPPROVAL_CODE, IAPPROVAL_OPTION) VALUES ('SCT', 'ZAP1', 1), ('SCT', 'ZAP2', 1)")
        SAMCFixture.Execute("INSERT INTO GSX_ACTAPPV_USER (CCOMPANY_ID, CAPPROVAL_CODE, CAPPROVAL_USER) VALUES ('SCT', 'ZAP1', 'admin'), ('SCT', 'ZAP2', 'zsc9')")
        Try
            WithBoxes(Sub()
                          Dim loPreset = Dialog(New GST01100Front.GST01100, New With {._cApprovalCode = "ZAP1", ._cCompanyId = "SCT"},
                                                Sub(f)
                                                    Assert.Equal({"admin", "False", "ZAP1"}, {Find(Of Control)(f, "txtUserId").Text, Find(Of Control)(f, "txtUserId").Enabled.ToString(), Find(Of Control)(f, "txtApprovalDesc").Text})
                                                    Click(f, "btnProcess")
                                                End Sub)
                          Assert.Equal(DialogResult.OK, loPreset.Item1)
                          Assert.Equal("admin", CStr(loPreset.Item2._cApprovalUser))
                          Assert.Empty(_Boxes)
                          Dim loTyped = Dialog(New GST01100Front.GST01100, New With {._cApprovalCode = "ZAP2", ._cCompanyId = "SCT"},
                                               Sub(f)
                                                   SetText(f, "txtUserId", "admin")
                                                   SetText(f, "txtPassword", "admin123")
                                                   Click(f, "btnProcess")
                                                   Click(f, "btnCancel")
                                               End Sub)
                          Assert.Equal(DialogResult.Cancel, loTyped.Item1)
                      End Sub)
            Assert.Contains("This user may not give this approval.", _Boxes.Single())
        Finally
            SAMCFixture.Execute("DELETE FROM GSM_ACTIVITY_APPROVAL WHERE CCOMPANY_ID = 'SCT'")
            SAMCFixture.Execute("DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'SCT'")
        End Try
    End Sub

    <Fact>
    Public Sub MyProfile_edits_the_own_name_and_refuses_a_bad_email()
        Dim lcOld = CStr(SAMCFixture.Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'admin'"))
        Dim lcOldEmail = CStr(SAMCFixture.Scalar("SELECT CEMAIL_ADDRESS FROM SAM_USER WHERE CUSER_ID = 'admin'"))
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New MyProfileFront.MyProfile, Nothing)
                              Assert.Equal(lcOld, Find(Of Control)(loForm, "txtUsername").Text)
                              Click(loForm, "R_Edit1")
                              SetText(loForm, "txtUsername", "Admin Renamed")
                              SetText(loForm, "txtEmail", "not an address")
                              Click(loForm, "R_Save1")
                              Assert.Equal(lcOld, SAMCFixture.Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                              SetText(loForm, "txtEmail", "admin@example.com")
                              Click(loForm, "R_Save1")
                              Assert.Equal("Admin Renamed admin@example.com", SAMCFixture.Scalar("SELECT CONCAT(CUSER_NAME, ' ', CEMAIL_ADDRESS) FROM SAM_USER WHERE CUSER_ID = 'admin'"))
                          End Using
                      End Sub)
        Finally
            SAMCFixture.Execute("UPDATE SAM_USER SET CUSER_NAME = '" & lcOld & "', CEMAIL_ADDRESS = '" & lcOldEmail & "' WHERE CUSER_ID = 'admin'")
        End Try
    End Sub

    <Fact>
    Public Sub CompanyPlatform_and_RapidAssignment_list_through_their_streaming_services()
        SAMCFixture.Execute("INSERT INTO SAX_COMPANY_PLATFORM (CCOMPANY_ID, CPLATFORM_TYPE, CPLATFORM_ID, CASSEMBLY_NAME) VALUES ('SCT', 'ZPT', 'ZP1', 'A.dll')")
        Try
            WithBoxes(Sub()
                          Using loForm = Open(New SAM01000Front.CompanyPlatform, "SCT")
                              Dim loGv = Find(Of R_RadGridView)(loForm, "gvPlatform")
                              Assert.Equal({"ZPT ZP1"}, loGv.Rows.Cast(Of Object).Select(Function(r) r.Cells("CPLATFORM_TYPE").Value & " " & r.Cells("CPLATFORM_ID").Value))
                          End Using
                          Using loForm = Open(New SAM01200Front.RapidAssignment, Nothing)
                              Dim loRow = Find(Of R_RadGridView)(loForm, "gvUser").Rows.Cast(Of Object).Single(Function(r) r.DataBoundItem._CUSER_ID = "admin")
                              Assert.True(CBool(loRow.DataBoundItem._LEXIST))
                          End Using
                      End Sub)
            Assert.Empty(_Boxes)
        Finally
            SAMCFixture.Execute("DELETE FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = 'SCT'")
        End Try
    End Sub
End Class
