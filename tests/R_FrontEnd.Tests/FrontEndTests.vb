Imports System.Threading

''' <summary>A record as the screens' DTOs are: serializable, so a cancelled edit can be restored.</summary>
<Serializable()>
Public Class TestDTO
    ''' <summary>
    ''' The key field: the tests ask for records by it, and every handler that builds a result
    ''' copies it over unchanged.
    ''' </summary>
    Public Property CCODE As String
    ''' <summary>
    ''' The text box and the grid's second column are bound to this field. The save handlers append
    ''' a marker to it so a test can tell a saved value from a typed one.
    ''' </summary>
    Public Property CNAME As String
End Class

''' <summary>A screen with one record conductor, an input box and the five buttons.</summary>
Public Class ConductorForm
    Inherits R_FormBase

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach this form's handlers to the conductor's
    ''' events.
    ''' </summary>
    Public WithEvents Con As New R_Conductor
    ''' <summary>
    ''' The data source is a type, not a list, so the binding source starts empty but knows
    ''' TestDTO's fields. The bindings can then be made before any record exists, and the conductor
    ''' fills the source later.
    ''' </summary>
    Public ReadOnly Bs As New BindingSource With {.DataSource = GetType(TestDTO)}
    ''' <summary>
    ''' Both flags are set, and the tests expect the box to be enabled in Add and Edit mode and
    ''' disabled in Normal mode.
    ''' </summary>
    Public ReadOnly Txt As New R_RadTextBox With {.R_EnableADD = True, .R_EnableEDIT = True}
    Public ReadOnly BtnAdd As New R_Add, BtnEdit As New R_Edit, BtnSave As New R_Save, BtnCancel As New R_Cancel
    ''' <summary>
    ''' Handlers append event names in the order they are raised. The tests clear the log before an
    ''' action and then compare the whole list, so the order itself is asserted.
    ''' </summary>
    Public ReadOnly Log As New List(Of String)
    ''' <summary>
    ''' Handed back as the outcome of every lock or unlock; setting it to False makes this form
    ''' refuse the lock.
    ''' </summary>
    Public LockAnswer As Boolean = True
    ''' <summary>
    ''' Copied into plCancel by the validation handler; True must stop the save right after
    ''' "Validation".
    ''' </summary>
    Public RefuseValidation As Boolean

    Public Sub New()
        Con.R_BindingSource = Bs
        Txt.R_ConductorSource = Con
        ' OnPropertyChanged pushes each text change into CNAME at once. A test can therefore set
        ' Txt.Text and click Save straight away, and the entity already holds the typed value (the
        ' log shows "ServiceSave:typed").
        Txt.DataBindings.Add("Text", Bs, "CNAME", True, DataSourceUpdateMode.OnPropertyChanged)
        Controls.Add(Txt)
        For Each loButton In New Control() {BtnAdd, BtnEdit, BtnSave, BtnCancel}
            ' CallByName sets the property late-bound because the loop sees the four buttons only
            ' as Control. Each button type must expose R_ConductorSource, or a
            ' MissingMemberException is raised at run time.
            CallByName(loButton, "R_ConductorSource", CallType.Set, Con)
            Controls.Add(loButton)
        Next
    End Sub

    Private Sub Con_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles Con.R_ServiceGetRecord
        ' Stands in for the service: it returns a new record with the requested key and the name
        ' "stored". That name is what the box shows after R_GetEntity and again after a Cancel.
        ' poEntity is typed Object, so .CCODE is resolved late-bound.
        poEntityResult = New TestDTO With {.CCODE = poEntity.CCODE, .CNAME = "stored"}
    End Sub
    Private Sub Con_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles Con.R_Display
        Log.Add("Display:" & CInt(peMode))
    End Sub
    Private Sub Con_R_BeforeAdd(ByRef plCancel As Boolean) Handles Con.R_BeforeAdd
        Log.Add("BeforeAdd")
    End Sub
    Private Sub Con_R_AfterAdd(ByRef poEntity As Object) Handles Con.R_AfterAdd
        Log.Add("AfterAdd")
        ' poEntity is passed ByRef, so setting CCODE here gives the new record its key; the add
        ' test later finds "NEW" in Bs.Current after the save.
        poEntity.CCODE = "NEW"
    End Sub
    Private Sub Con_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles Con.R_Validation
        Log.Add("Validation")
        ' When plCancel comes back True, the save must stop here: the refusal test expects only
        ' "Validation" in the log and the mode still at Edit.
        plCancel = RefuseValidation
    End Sub
    Private Sub Con_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles Con.R_Saving
        Log.Add("Saving")
    End Sub
    Private Sub Con_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles Con.R_ServiceSave
        Log.Add("ServiceSave:" & poEntity.CNAME)
        ' Returns a fresh record rather than the one passed in, with " saved" appended to the
        ' name. "typed" comes back as "typed saved", which shows that the display took this
        ' result.
        poEntityResult = New TestDTO With {.CCODE = poEntity.CCODE, .CNAME = poEntity.CNAME & " saved"}
    End Sub
    Private Sub Con_R_AfterSave(poEntity As Object, peMode As R_Conductor.e_Mode) Handles Con.R_AfterSave
        Log.Add("AfterSave")
    End Sub
    Private Sub Form_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Log.Add(If(peLockUnlock = R_eLockUnlock.Lock, "Lock", "Unlock"))
        plSuccessLockUnlock = LockAnswer
    End Sub
End Class

''' <summary>A lookup or pop-up form: shows its rows and answers at once through its OK button.</summary>
Public Class AnswerForm
    Inherits R_FormBase

    ''' <summary>
    ''' Left without a data source until the master opens the form, when R_Init_From_Master fills
    ''' it.
    ''' </summary>
    Public ReadOnly Bs As New BindingSource
    Public WithEvents Lookup As New R_ReturnLookUpAndFind With {.Dock = DockStyle.Bottom}
    Public WithEvents PopUp As New R_ReturnPopUp With {.Dock = DockStyle.Top}
    ''' <summary>
    ''' Keeps what the opener passed so the lookup test can check that "param" arrived.
    ''' </summary>
    Public Parameter As Object

    Public Sub New()
        Lookup.R_BindingSource = Bs
        Controls.Add(Lookup)
        Controls.Add(PopUp)
    End Sub

    Private Sub Form_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Parameter = poParameter
        ' Two rows, and only the second has a name. Position 1 selects that second row, so the
        ' lookup returns CCODE "B" and the pop-up returns the row named "Bee".
        Bs.DataSource = New List(Of TestDTO) From {New TestDTO With {.CCODE = "A"}, New TestDTO With {.CCODE = "B", .CNAME = "Bee"}}
        Bs.Position = 1
    End Sub

    Private Sub PopUp_R_SetPopUpResult(ByRef poEntityResult As Object) Handles PopUp.R_SetPopUpResult
        ' The pop-up's entity is whichever row is current, which is row "B" after the init.
        poEntityResult = Bs.Current
    End Sub

    Public Sub Answer(poButton As IButtonControl)
        ' BeginInvoke posts the click to the message loop instead of running it inside Shown, so
        ' the dialog answers itself once its modal loop is running. Each call adds one more
        ' handler, so it is called once per form.
        AddHandler Shown, Sub() BeginInvoke(New MethodInvoker(AddressOf poButton.PerformClick))
    End Sub
End Class

''' <summary>A screen with one inline grid: list, add, edit and delete go through its events.</summary>
Public Class GridForm
    Inherits R_FormBase

    Public ReadOnly Bs As New BindingSource With {.DataSource = GetType(TestDTO)}
    ''' <summary>
    ''' The grid test deletes a row with no one there to answer, so delete confirmation is turned
    ''' off.
    ''' </summary>
    Public WithEvents Gv As New R_RadGridView With {.Dock = DockStyle.Fill, .R_DisableDeleteConfirmation = True}
    Public ReadOnly Log As New List(Of String)

    Public Sub New()
        ' CCODE can be entered only when adding; CNAME, on the next line, can be entered when
        ' adding and when editing.
        Gv.MasterTemplate.Columns.Add(New R_GridViewTextBoxColumn With {.Name = "CCODE", .FieldName = "CCODE", .R_EnableADD = True})
        Gv.MasterTemplate.Columns.Add(New R_GridViewTextBoxColumn With {.Name = "CNAME", .FieldName = "CNAME", .R_EnableADD = True, .R_EnableEDIT = True})
        ' Only the two columns above are used; the grid generates none from TestDTO's properties
        ' when it is bound next.
        Gv.MasterTemplate.AutoGenerateColumns = False
        Gv.MasterTemplate.DataSource = Bs
        Gv.AllowAddNewRow = True
        Controls.Add(Gv)
    End Sub

    Private Sub Gv_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles Gv.R_ServiceGetListRecord
        ' R_RefreshGrid fills the grid from this list, which is why the test expects exactly two
        ' rows.
        poListEntityResult = New BindingList(Of TestDTO) From {New TestDTO With {.CCODE = "A", .CNAME = "a"}, New TestDTO With {.CCODE = "B", .CNAME = "b"}}
    End Sub
    Private Sub Gv_R_AfterAdd(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles Gv.R_AfterAdd
        ' Gives each new row the key "N1" before the user types; the add step expects
        ' "Save:1:N1:new".
        poGridCellCollection("CCODE").Value = "N1"
    End Sub
    Private Sub Gv_R_Validation(poCells As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles Gv.R_Validation
        ' Refuses any row whose CNAME is empty. That is why the first move off the new row in the
        ' test leaves the grid in Add mode on row 2.
        plCancel = String.IsNullOrEmpty(CStr(poCells("CNAME").Value))
    End Sub
    Private Sub Gv_R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object) Handles Gv.R_ServiceSave
        Log.Add("Save:" & CInt(peGridMode) & ":" & poEntity.CCODE & ":" & poEntity.CNAME)
        ' Appends "!" so the test can see the grid took the service's result: "new" is shown as
        ' "new!".
        poEntityResult = New TestDTO With {.CCODE = poEntity.CCODE, .CNAME = poEntity.CNAME & "!"}
    End Sub
    Private Sub Gv_R_ServiceDelete(poEntity As Object) Handles Gv.R_ServiceDelete
        Log.Add("Delete:" & poEntity.CCODE)
    End Sub
    Private Sub Gv_R_AfterDelete() Handles Gv.R_AfterDelete
        Log.Add("AfterDelete")
    End Sub
    Private Sub Form_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        ' The key is logged with each lock and unlock so the test can tell which row was locked.
        Log.Add(If(peLockUnlock = R_eLockUnlock.Lock, "Lock:", "Unlock:") & poEntity.CCODE)
    End Sub
End Class

Public Class FrontEndTests
    ''' <summary>
    ''' Shows the form and then pumps pending window messages once, so the messages that follow Show
    ''' are handled before the test acts on the form.
    ''' </summary>
    Private Shared Function Open(Of T As {Form, New})() As T
        Dim loForm As New T
        loForm.Show()
        Application.DoEvents()
        Return loForm
    End Function

    <Fact>
    Public Sub Conductor_runs_add_and_save_in_order_and_enables_controls_by_mode()
        Dim loForm = Open(Of ConductorForm)()
        ' No record is loaded yet, so Edit must be disabled.
        Assert.False(loForm.BtnEdit.Enabled)
        ' R_GetEntity goes through R_ServiceGetRecord, and the handler's "stored" reaches the text
        ' box through Bs.
        loForm.Con.R_GetEntity(New TestDTO With {.CCODE = "A"})
        Assert.Equal(R_Conductor.e_Mode.Normal, loForm.Con.R_Mode)
        Assert.Equal("stored", loForm.Txt.Text)
        Assert.False(loForm.Txt.Enabled)
        Assert.True(loForm.BtnEdit.Enabled)
        Assert.False(loForm.BtnSave.Enabled)

        loForm.Log.Clear()
        loForm.BtnAdd.PerformClick()
        Assert.Equal(R_Conductor.e_Mode.Add, loForm.Con.R_Mode)
        ' Add must raise BeforeAdd, then AfterAdd, then one Display carrying the Add mode as its
        ' number.
        Assert.Equal({"BeforeAdd", "AfterAdd", "Display:1"}, loForm.Log)
        Assert.True(loForm.Txt.Enabled)
        Assert.True(loForm.BtnSave.Enabled)
        Assert.False(loForm.BtnAdd.Enabled)

        loForm.Txt.Text = "typed"
        loForm.Log.Clear()
        loForm.BtnSave.PerformClick()
        ' The save pipeline order: Display, now in Normal mode, comes before AfterSave.
        Assert.Equal({"Validation", "Saving", "ServiceSave:typed", "Display:0", "AfterSave"}, loForm.Log)
        Assert.Equal(R_Conductor.e_Mode.Normal, loForm.Con.R_Mode)
        ' The key set in AfterAdd survives the save because ServiceSave copies it into its result.
        Assert.Equal("NEW", loForm.Bs.Current.CCODE)
        Assert.Equal("typed saved", loForm.Txt.Text)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub Validation_refusal_stops_the_save_and_cancel_restores_and_unlocks()
        Dim loForm = Open(Of ConductorForm)()
        loForm.Con.R_GetEntity(New TestDTO With {.CCODE = "A"})
        loForm.BtnEdit.PerformClick()
        Assert.Equal(R_Conductor.e_Mode.Edit, loForm.Con.R_Mode)
        loForm.Txt.Text = "changed"
        loForm.RefuseValidation = True
        loForm.Log.Clear()
        ' With RefuseValidation set, nothing after Validation may run and the record stays in Edit
        ' mode.
        loForm.BtnSave.PerformClick()
        Assert.Equal({"Validation"}, loForm.Log)
        Assert.Equal(R_Conductor.e_Mode.Edit, loForm.Con.R_Mode)

        ' Cancel must bring back the value from before the edit ("stored", not "changed") and
        ' release the lock taken by Edit.
        loForm.BtnCancel.PerformClick()
        Assert.Equal(R_Conductor.e_Mode.Normal, loForm.Con.R_Mode)
        Assert.Equal("stored", loForm.Txt.Text)
        Assert.Contains("Unlock", loForm.Log)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub Refused_lock_keeps_the_record_out_of_edit()
        Dim loForm = Open(Of ConductorForm)()
        loForm.Con.R_GetEntity(New TestDTO With {.CCODE = "A"})
        loForm.LockAnswer = False
        ' The lock is asked for and refused, so Edit must leave the mode at Normal and the box
        ' disabled.
        loForm.BtnEdit.PerformClick()
        Assert.Contains("Lock", loForm.Log)
        Assert.Equal(R_Conductor.e_Mode.Normal, loForm.Con.R_Mode)
        Assert.False(loForm.Txt.Enabled)
        loForm.Close()
    End Sub

    <Fact>
    Public Sub Lookup_hands_back_the_chosen_row_and_fills_the_value_box()
        Dim loOwner As New R_FormBase
        Dim loValue As New R_RadTextBox
        ' R_Field_Value names the field copied from the returned row into loValue, so "B" is
        ' expected there.
        Dim loButton As New R_LookUp With {.R_TextBox_Value = loValue, .R_Field_Value = "CCODE", .R_Title = "Pick"}
        Dim loReturned As Object = Nothing
        Dim loTarget As New AnswerForm
        ' The lookup's OK button is clicked as soon as the target is shown, so the lookup returns
        ' without a user.
        loTarget.Answer(loTarget.Lookup.R_OKButton)
        ' The handler's parameters are ByRef, so assigning them chooses the form to open and the
        ' parameter it receives in R_Init_From_Master.
        AddHandler loButton.R_Before_Open_Form, Sub(ByRef poForm As R_FormBase, ByRef poPar As Object)
                                                    poForm = loTarget
                                                    poPar = "param"
                                                End Sub
        AddHandler loButton.R_Return_LookUp, Sub(poResult As Object) loReturned = poResult
        loOwner.Controls.AddRange({loValue, loButton})
        loOwner.Show()
        ' The assertions below rely on the dialog having been answered and closed by the time this
        ' click returns.
        loButton.PerformClick()
        Assert.Equal("param", loTarget.Parameter)
        ' R_Title becomes the caption of the opened form.
        Assert.Equal("Pick", loTarget.Text)
        Assert.Equal("B", loReturned.CCODE)
        Assert.Equal("B", loValue.Text)
        loOwner.Close()
    End Sub

    <Fact>
    Public Sub PopUp_hands_back_its_answer_and_entity()
        Dim loOwner As New R_FormBase
        Dim loButton As New R_PopUp
        Dim leResult As DialogResult = DialogResult.None
        Dim loEntity As Object = Nothing
        Dim loTarget As New AnswerForm
        ' The pop-up's answering button is taken to be its first child control; the cast throws if
        ' that child is not an IButtonControl.
        loTarget.Answer(CType(loTarget.PopUp.Controls(0), IButtonControl))
        AddHandler loButton.R_Before_Open_Form, Sub(ByRef poForm As R_FormBase, ByRef poPar As Object) poForm = loTarget
        AddHandler loButton.R_After_Open_Form, Sub(peResult As DialogResult, poResult As Object)
                                                   leResult = peResult
                                                   loEntity = poResult
                                               End Sub
        loOwner.Controls.Add(loButton)
        loOwner.Show()
        loButton.PerformClick()
        Assert.Equal(DialogResult.OK, leResult)
        Assert.Equal("Bee", loEntity.CNAME)
        loOwner.Close()
    End Sub
    <Fact>
    Public Sub Grid_adds_edits_and_deletes_rows_inline_through_its_events()
        Dim loForm = Open(Of GridForm)()
        Dim loGv = loForm.Gv
        ' Passing Nothing as the entity still asks R_ServiceGetListRecord for the two rows.
        loGv.R_RefreshGrid(Nothing)
        Assert.Equal(2, loGv.Rows.Count)
        Assert.Equal(R_eGridMode.Normal, loGv.R_GridMode)

        loGv.AddNewRow()
        Assert.Equal(R_eGridMode.Add, loGv.R_GridMode)
        ' The new row's CNAME is still empty, so validation refuses the move. After the pending
        ' messages run, the grid is still in Add mode on the new row, index 2.
        loGv.CurrentRow = loGv.Rows(0)
        Application.DoEvents()
        Assert.Equal(R_eGridMode.Add, loGv.R_GridMode)
        Assert.Equal(2, loGv.CurrentRow.Index)
        loGv.Rows(2).Cells("CNAME").Value = "new"
        ' With a name typed, leaving the row saves it: the log holds mode 1, the key from
        ' R_AfterAdd and the typed name, and Bs(2) shows the "!" result.
        loGv.CurrentRow = loGv.Rows(0)
        Assert.Equal({"Save:1:N1:new"}, loForm.Log)
        Assert.Equal(R_eGridMode.Normal, loGv.R_GridMode)
        Assert.Equal("new!", loForm.Bs(2).CNAME)

        loForm.Log.Clear()
        ' The current row is row 0 (key A) after the last move, so BeginEdit on CNAME puts the
        ' grid in Edit mode for that row.
        loGv.CurrentColumn = loGv.Columns("CNAME")
        loGv.BeginEdit()
        Assert.Equal(R_eGridMode.Edit, loGv.R_GridMode)
        loGv.EndEdit()
        loGv.Rows(0).Cells("CNAME").Value = "ed"
        ' Leaving the edited row must lock A, save it with mode 2, and then unlock it, in that
        ' order.
        loGv.CurrentRow = loGv.Rows(1)
        Assert.Equal({"Lock:A", "Save:2:A:ed", "Unlock:A"}, loForm.Log)
        Assert.Equal("ed!", loForm.Bs(0).CNAME)

        loForm.Log.Clear()
        ' The current row is B. Deleting it locks, deletes, unlocks and then raises AfterDelete,
        ' and the binding source drops from three rows to two.
        Assert.True(loGv.DeleteCurrentRow())
        Assert.Equal({"Lock:B", "Delete:B", "Unlock:B", "AfterDelete"}, loForm.Log)
        Assert.Equal(2, loForm.Bs.Count)
        loForm.Close()
    End Sub
End Class
