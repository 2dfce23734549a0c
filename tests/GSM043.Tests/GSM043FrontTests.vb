Imports System.Reflection
Imports AccessButtonBack
Imports R_Client
Imports R_FrontEnd

''' <summary>
''' GSM04300 opened from the client's program list as admin of company G43, its handlers driven
''' through its own buttons, boxes and grid against the host and the loaded database.
''' </summary>
Public MustInherit Class GSM043ScreenTest
    Implements IClassFixture(Of GSM043Fixture)

    ''' <summary>
    ''' Text of each message box the timer answered, in the order seen; facts assert on it or clear
    ''' it.
    ''' </summary>
    Protected ReadOnly _Boxes As New List(Of String)
    ''' <summary>What to do in a dialog of a type when it opens; it is closed afterwards.</summary>
    Protected ReadOnly _Dialogs As New Dictionary(Of Type, Action(Of Form))
    ''' <summary>
    ''' Dialogs already given their action, so one still open at the next tick is not acted on
    ''' twice; they are disposed when the program closes.
    ''' </summary>
    Private ReadOnly _Handled As New HashSet(Of Form)
    ''' <summary>
    ''' A failure inside a dialog's action is kept here and thrown when InProgram ends, with it as
    ''' the inner exception.
    ''' </summary>
    Private _DialogError As Exception

    Public Sub New(poFixture As GSM043Fixture)
        ' StartHost returns at once when this fixture's host already runs, so the host starts once
        ' for each test class.
        poFixture.StartHost()
        ' Each fact starts from ZP1 and ZP2 as the fixture made them.
        GSM043Fixture.AddProducts()
    End Sub

    ''' <summary>
    ''' Runs the program while a timer answers each message box with peAnswer and keeps its text.
    ''' </summary>
    Protected Sub InProgram(peAnswer As DialogResult, poAction As Action(Of R_FormBase))
        ' A Windows Forms timer ticks on the UI thread, also while a modal box or dialog runs its
        ' own message loop, so it can answer what the screen's handlers open.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' Message boxes are found by type name and their text
                                         ' read from the private field msgbox_text; ToList takes a
                                         ' copy, since answering a box changes
                                         ' Application.OpenForms.
                                         For Each loBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                             _Boxes.Add(CStr(loBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loBox)))
                                             ' Setting DialogResult closes a modal form with that
                                             ' result.
                                             loBox.DialogResult = peAnswer
                                         Next
                                         ' Only visible dialogs of a type that has an action
                                         ' registered in _Dialogs are handled.
                                         For Each loDialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso _Dialogs.ContainsKey(f.GetType())).ToList()
                                             Dim loOpen = loDialog
                                             ' HashSet.Add gives False for a dialog already
                                             ' handled; BeginInvoke queues the action, so this
                                             ' tick returns before the action clicks buttons that
                                             ' may open further boxes.
                                             If _Handled.Add(loOpen) Then loOpen.BeginInvoke(New MethodInvoker(Sub()
                                                                                                                 Try
                                                                                                                     _Dialogs(loOpen.GetType())(loOpen)
                                                                                                                 Catch ex As Exception
                                                                                                                     _DialogError = ex
                                                                                                                 End Try
                                                                                                                 ' Closed after its action whether it failed or not,
                                                                                                                 ' so the program's modal call returns.
                                                                                                                 loOpen.Close()
                                                                                                             End Sub))
                                         Next
                                     End Sub
            loTimer.Start()
            ' The fixture puts GSM04300 on the ADMIN menu of company G43's admin.
            Login.R_Logon(GSM043Fixture.COMPANY, "admin", "admin123")
            Using loMain As New MainForm
                loMain.Show()
                Application.DoEvents()
                ' Single fails unless the program list shows GSM04300 exactly once; the item's Tag
                ' is its ProgramDTO.
                Dim loItem = loMain.lvProgram.Items.Cast(Of ListViewItem).Single(Function(x) x.Text = "GSM04300")
                Dim loForm = loMain.R_OpenProgram(CType(loItem.Tag, ProgramDTO))
                ' Lets the opened program handle its pending messages before the fact acts on it.
                Application.DoEvents()
                poAction(loForm)
                ' The program closes before the main form is disposed at End Using.
                loForm.Close()
            End Using
            ' disposed here, not by the finalizer thread, where a form's Dispose fails
            For Each loDialog In _Handled
                loDialog.Dispose()
            Next
            ' Thrown only after everything is closed and disposed.
            If _DialogError IsNot Nothing Then Throw New Exception("in a dialog", _DialogError)
        End Using
    End Sub

    ''' <summary>
    ''' Reads a property of any visibility by name, or else a non-public instance field; if neither
    ''' exists GetField gives Nothing and the call fails with NullReferenceException.
    ''' </summary>
    Protected Shared Function Member(Of T)(poForm As Object, pcName As String) As T
        Dim loType As Type = poForm.GetType()
        Dim loProperty = loType.GetProperty(pcName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return CType(If(loProperty IsNot Nothing, loProperty.GetValue(poForm), loType.GetField(pcName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(poForm)), T)
    End Function

    ''' <summary>
    ''' Types into a box and leaves it: the binding takes the text and the box's LostFocus handler runs.
    ''' </summary>
    Protected Shared Sub Type(poForm As Form, pcBox As String, pcText As String)
        Dim loBox = Member(Of Control)(poForm, pcBox)
        loBox.Text = pcText
        ' WriteValue pushes the text to the bound entity at once rather than on validation; only
        ' the first binding is written.
        If loBox.DataBindings.Count > 0 Then loBox.DataBindings(0).WriteValue()
        ' The handler is found by the name of the box followed by _LostFocus and invoked directly,
        ' since setting Text raises no LostFocus; a box without such a handler is only typed into.
        Dim loHandler = poForm.GetType().GetMethod(pcBox & "_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance)
        If loHandler IsNot Nothing Then loHandler.Invoke(poForm, {loBox, EventArgs.Empty})
    End Sub

    Protected Shared Sub Click(poForm As Form, pcButton As String)
        ' PerformClick raises Click only when the button can be selected, so a disabled button
        ' does nothing here; DoEvents then handles the messages its handler posted.
        Member(Of Button)(poForm, pcButton).PerformClick()
        Application.DoEvents()
    End Sub

    Protected Shared Function Ids(poForm As Form) As String()
        ' Product IDs in the grid's row order, from its cProductId column.
        Return Member(Of R_RadGridView)(poForm, "gvHeader").Rows.Cast(Of Object).Select(Function(r) CStr(r.Cells("cProductId").Value)).ToArray()
    End Function

    Protected Shared Sub SelectRow(poForm As Form, piRow As Integer)
        Dim loGrid = Member(Of R_RadGridView)(poForm, "gvHeader")
        ' Setting CurrentRow moves the grid to that row; DoEvents lets the screen handle the
        ' change before the next step.
        loGrid.CurrentRow = loGrid.Rows(piRow)
        Application.DoEvents()
    End Sub

    Protected Shared Function Stored(pcColumn As String, pcProductId As String) As Object
        ' pcColumn may be any SQL expression, as the CONCAT calls show; Nothing when the product
        ' has no row, which is how deletes are checked.
        Return GSM043Fixture.Scalar("SELECT " & pcColumn & " FROM GSM_PRODUCT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = '" & pcProductId & "'")
    End Function
End Class

Public Class GSM04300RecordTest
    Inherits GSM043ScreenTest

    Public Sub New(poFixture As GSM043Fixture)
        MyBase.New(poFixture)
    End Sub

    <Fact>
    Public Sub GSM04300_lists_views_adds_edits_and_deletes_products()
        ' A 3 by 2 PNG stored as ZP1's photo, so the picture box shown for ZP1 can be checked by
        ' its size.
        Using loImage As New Drawing.Bitmap(3, 2), loStream As New IO.MemoryStream
            loImage.Save(loStream, Drawing.Imaging.ImageFormat.Png)
            ' BitConverter gives hex pairs joined by hyphens; removing them makes a hex literal
            ' for the 0x prefix.
            GSM043Fixture.Execute("UPDATE GSM_PRODUCT SET OPHOTO = 0x" & BitConverter.ToString(loStream.ToArray()).Replace("-", "") & " WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP1'")
        End Using
        InProgram(DialogResult.Yes, Sub(loForm)
            Assert.Equal({"ZP1", "ZP2"}, Ids(loForm))
            SelectRow(loForm, 0)
            Assert.Equal(New Drawing.Size(3, 2), Member(Of PictureBox)(loForm, "PictureBox1").Image.Size)
            SelectRow(loForm, 1)
            Assert.Equal("Wrench", Member(Of Control)(loForm, "txtPrdctName").Text)

            ' an empty product ID is refused with the screen's own message
            Click(loForm, "btnAdd")
            ' the add offers none of the units of the product shown before
            Assert.Empty(Member(Of ComboBox)(loForm, "cmbPrchseUnit").Items)
            ' Save with the ID left empty; the timer collects the box text and answers Yes.
            Click(loForm, "btnSave")
            Assert.Contains(_Boxes, Function(x) x.Contains("Product ID is required"))
            Click(loForm, "btnCancel")
            ' Cleared so the next check sees only the boxes of the next add.
            _Boxes.Clear()

            ' the next add shows Taxable ticked, and it is left so
            Click(loForm, "btnAdd")
            Type(loForm, "txtPrdctId", "ZP5")
            Type(loForm, "txtPrdctName", "Chisel")
            Type(loForm, "txtPrdctNameAlias", "Chisel")
            Type(loForm, "txtJrnGrpCode", "ZJ1")
            Type(loForm, "txtCatCode", "ZC1")
            Type(loForm, "txtUnit1", "PCS")
            Type(loForm, "txtMEYield", "88.5")
            ' Index 0 picks the first unit, PCS, stored as purchase unit 1 as checked below.
            Member(Of ComboBox)(loForm, "cmbPrchseUnit").SelectedIndex = 0
            Click(loForm, "btnSave")
            ' On failure the message lists every box seen.
            Assert.True(_Boxes.Count = 0, String.Join(" | ", _Boxes))
            ' the yield typed with decimals over the Add's default of 100 is stored and shown
            Assert.Equal("88.50 88.50", Stored("NYIELD_PCT", "ZP5") & " " & Member(Of Control)(loForm, "txtMEYield").Text)
            ' G43 as creating company although never typed, and True as the Taxable tick left
            ' alone.
            Assert.Equal("Chisel G43 1 True", String.Join(" ", Stored("CPRODUCT_NAME", "ZP5"), Stored("CCREATED_COMPANY_ID", "ZP5"), Stored("IPURCHASE_UNIT", "ZP5"), Stored("LTAX_FLAG", "ZP5")))
            ' Sorted, as where the new row lands in the grid is not checked.
            Assert.Equal({"ZP1", "ZP2", "ZP5"}, Ids(loForm).OrderBy(Function(x) x))
            ' after the save the list and its buttons are back, the purchase unit keeps its list and Taxable its tick
            Assert.True(Member(Of Control)(loForm, "gvHeader").Enabled AndAlso Member(Of Control)(loForm, "panelButton").Enabled)
            Assert.Equal("PCS True", Member(Of ComboBox)(loForm, "cmbPrchseUnit").Text & " " & Member(Of R_RadCheckBox)(loForm, "cbTaxable").Checked)

            Click(loForm, "btnEdit")
            Type(loForm, "txtPrdctNameAlias", "Cold chisel")
            Click(loForm, "btnSave")
            Assert.Empty(_Boxes)
            Assert.Equal("Cold chisel", Stored("CPRODUCT_NAME_ALIAS", "ZP5"))

            ' The delete confirmation is answered Yes by the timer.
            Click(loForm, "btnDelete")
            Assert.Null(Stored("CPRODUCT_ID", "ZP5"))
            Assert.Equal({"ZP1", "ZP2"}, Ids(loForm).OrderBy(Function(x) x))
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM04300_shows_a_products_own_purchase_unit_and_an_edit_of_its_lead_time_keeps_it()
        ' Purchase unit 2 of ZP1 is its second unit, BOX.
        GSM043Fixture.Execute("UPDATE GSM_PRODUCT SET IPURCHASE_UNIT = 2 WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP1'")
        InProgram(DialogResult.Yes, Sub(loForm)
            ' ZP2 is shown first, whose second unit is empty, so ZP1's units must be loaded again
            ' when it is selected.
            SelectRow(loForm, 1)
            SelectRow(loForm, 0)
            Assert.Equal("BOX", Member(Of ComboBox)(loForm, "cmbPrchseUnit").Text)
            Click(loForm, "btnEdit")
            ' R_RadMaskedEditBox5 holds the lead time, as the stored ILEAD_TIME below shows.
            Type(loForm, "R_RadMaskedEditBox5", "7")
            Click(loForm, "btnSave")
            Assert.Empty(_Boxes)
            Assert.Equal("BOX", Member(Of ComboBox)(loForm, "cmbPrchseUnit").Text)
        End Sub)
        ' Read after the program closed: lead time 7 saved and purchase unit still 2.
        Assert.Equal("7 2", Stored("CONCAT(ILEAD_TIME, ' ', IPURCHASE_UNIT)", "ZP1"))
    End Sub

    <Fact>
    Public Sub GSM04300_shows_a_just_added_products_purchase_unit_and_taxable_and_an_edit_right_after_keeps_them()
        InProgram(DialogResult.Yes, Sub(loForm)
            Click(loForm, "btnAdd")
            ' Two units given, so the purchase unit list holds PCS and BOX.
            For Each loBox In {("txtPrdctId", "ZP8"), ("txtPrdctName", "Saw"), ("txtPrdctNameAlias", "Saw"), ("txtJrnGrpCode", "ZJ1"), ("txtCatCode", "ZC1"), ("txtUnit1", "PCS"), ("txtUnit2", "BOX")}
                Type(loForm, loBox.Item1, loBox.Item2)
            Next
            ' Index 1 picks BOX, stored as purchase unit 2.
            Member(Of ComboBox)(loForm, "cmbPrchseUnit").SelectedIndex = 1
            Dim loTaxable = Member(Of R_RadCheckBox)(loForm, "cbTaxable")
            loTaxable.Checked = False
            ' A check box changed in code writes its binding here, as Type does for text boxes.
            loTaxable.DataBindings(0).WriteValue()
            Click(loForm, "btnSave")
            ' Right after the save the screen still shows BOX and the cleared tick.
            Assert.Equal("BOX False", Member(Of ComboBox)(loForm, "cmbPrchseUnit").Text & " " & loTaxable.Checked)
            Click(loForm, "btnEdit")
            Type(loForm, "R_RadMaskedEditBox5", "7")
            Click(loForm, "btnSave")
            Assert.Empty(_Boxes)
        End Sub)
        ' Lead time 7, purchase unit 2 and tax flag 0 after the edit.
        Assert.Equal("7 2 0", Stored("CONCAT_WS(' ', ILEAD_TIME, IPURCHASE_UNIT, LTAX_FLAG)", "ZP8"))
    End Sub

    <Fact>
    Public Sub GSM04300_deletes_a_middle_and_a_last_product_showing_the_next_one_with_its_buttons()
        ' A third product so that one delete hits a middle row and one the last.
        GSM043Fixture.Execute("INSERT INTO GSM_PRODUCT (CCOMPANY_ID, CPRODUCT_ID, CPRODUCT_NAME, CPRODUCT_NAME_ALIAS, CCREATED_COMPANY_ID, CJRNGRP_CODE, CCATEGORY_CODE, CUNIT1, LACTIVE_FLAG, DCREATE_DATE)" &
                              " VALUES ('G43', 'ZP3', 'Pliers', 'Pliers', 'G43', 'ZJ2', 'ZC1', 'PCS', 1, NOW())")
        InProgram(DialogResult.Yes, Sub(loForm)
            ' ZP2 in the middle, then ZP3 the last
            For Each loCase In {(1, "ZP3"), (1, "ZP1")}
                SelectRow(loForm, loCase.Item1)
                Click(loForm, "btnDelete")
                Assert.Equal(loCase.Item2, Member(Of Control)(loForm, "txtPrdctId").Text)
                ' The buttons of a shown record are enabled again after each delete.
                Assert.True({"btnEdit", "btnDelete", "btnCopy"}.All(Function(x) Member(Of Control)(loForm, x).Enabled))
            Next
        End Sub)
        ' One confirmation for each delete, both answered Yes.
        Assert.Equal(Enumerable.Repeat("Are you sure you want to delete this record?", 2), _Boxes)
        Assert.Null(Stored("CPRODUCT_ID", "ZP2"))
        Assert.Null(Stored("CPRODUCT_ID", "ZP3"))
    End Sub
End Class

Public Class GSM04300ActionsTest
    Inherits GSM043ScreenTest

    Public Sub New(poFixture As GSM043Fixture)
        MyBase.New(poFixture)
    End Sub

    <Fact>
    Public Sub GSM04300_deactivates_copies_and_takes_the_units_of_another_companys_product()
        InProgram(DialogResult.Yes, Sub(loForm)
            SelectRow(loForm, 1)
            ' Answered Yes, the deactivation goes through for ZP2.
            Click(loForm, "btnDeactivate")
            Assert.Equal({"Deactivate this product?"}, _Boxes)
            Assert.False(CBool(Stored("LACTIVE_FLAG", "ZP2")))

            SelectRow(loForm, 0)
            ' Copy starts from the shown ZP1; only ID, name, unit 1 and purchase unit are typed.
            Click(loForm, "btnCopy")
            Type(loForm, "txtPrdctId", "ZP6")
            Assert.True(Member(Of Control)(loForm, "txtPrdctName").Enabled)
            Type(loForm, "txtPrdctName", "Claw hammer")
            Type(loForm, "txtUnit1", "PCS")
            Member(Of ComboBox)(loForm, "cmbPrchseUnit").SelectedIndex = 0
            Click(loForm, "btnSave")
            ' Alias, category, second unit and factor 10 come from ZP1.
            Assert.Equal("Claw hammer Hammer ZC1 BOX 10", String.Join(" ", Stored("CPRODUCT_NAME", "ZP6"), Stored("CPRODUCT_NAME_ALIAS", "ZP6"), Stored("CCATEGORY_CODE", "ZP6"),
                                                                   Stored("CUNIT2", "ZP6"), CInt(Stored("NCONV_FACTOR1", "ZP6"))))

            ' ZP1 has had a stock movement: its journal group stays when it is edited, ZP6's does not
            For Each loRow In {(0, False), (2, True)}
                ' Row 0 is ZP1, row 2 the copy ZP6.
                SelectRow(loForm, loRow.Item1)
                Click(loForm, "btnEdit")
                Assert.Equal(loRow.Item2, Member(Of Control)(loForm, "txtJrnGrpCode").Enabled)
                ' Cancel ends the edit before the next row is selected.
                Click(loForm, "btnCancel")
            Next

            ' a product ID that company RCD created brings its UPC and units, and its name stays RCD's
            Click(loForm, "btnAdd")
            Type(loForm, "txtPrdctId", "PRD001")
            ' Current is typed Object, so its fields are read late bound.
            Dim loEntity = Member(Of BindingSource)(loForm, "bsconHeader").Current
            ' The UPC and units of RCD's PRD001 fill the new record, and the name box stays
            ' disabled.
            Assert.Equal("8990001 PCS BOX False", String.Join(" ", loEntity.cUpc, loEntity.cUnit1, loEntity.cUnit2, Member(Of Control)(loForm, "txtPrdctName").Enabled))
            Click(loForm, "btnCancel")
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM04300_refuses_a_negative_maximum_stock_typed_minus_sign_first()
        InProgram(DialogResult.OK, Sub(loForm)
            SelectRow(loForm, 0)
            ' ZP1 is edited so that only the typed maximum stock is wrong.
            Click(loForm, "btnEdit")
            TypeKeys(Member(Of Control)(loForm, "R_RadMaskedEditBox9"), "-5")
            Click(loForm, "btnSave")
            ' Exactly this one box, the refusal with code PS010.
            Assert.Equal({"PS010 - Maximum stock cannot be negative"}, _Boxes)
            Click(loForm, "btnCancel")
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM04300_refuses_a_new_product_without_alias_saying_the_alias_is_required()
        InProgram(DialogResult.OK, Sub(loForm)
            Click(loForm, "btnAdd")
            ' Every box of a new product is filled but the alias.
            For Each loBox In {("txtPrdctId", "ZP9"), ("txtPrdctName", "File"), ("txtJrnGrpCode", "ZJ1"), ("txtCatCode", "ZC1"), ("txtUnit1", "PCS")}
                Type(loForm, loBox.Item1, loBox.Item2)
            Next
            Member(Of ComboBox)(loForm, "cmbPrchseUnit").SelectedIndex = 0
            Click(loForm, "btnSave")
            Assert.Equal({"PS003 - Alias is required, or the code is not found"}, _Boxes)
            Click(loForm, "btnCancel")
        End Sub)
    End Sub
End Class

Public Class GSM04300RequestMasterTest
    Inherits GSM043ScreenTest

    Public Sub New(poFixture As GSM043Fixture)
        MyBase.New(poFixture)
    End Sub

    <Fact>
    Public Sub GSM043002_and_GSM043003_add_the_product_to_an_SR_and_a_PR_request_master()
        ' Each popup type is found by name in the assembly of GSM04300Front and given an action; a
        ' VB For Each makes a new loPair for each pass, so each action keeps its own code.
        For Each loPair In {("GSM043002", "ZR1"), ("GSM043003", "ZQ1")}
            _Dialogs(GetType(GSM04300Front.GSM04300).Assembly.GetType("GSM04300Front." & loPair.Item1)) =
                Sub(loDialog)
                    ' The popup opens with the selected product, ZP2.
                    Assert.Equal("ZP2", Member(Of Control)(loDialog, "txtPrdctId").Text)
                    Type(loDialog, "txtDeptCode", "ZD1")
                    Type(loDialog, "txtReqMasterCode", loPair.Item2)
                    ' Process adds the product; its Process complete box is answered OK by the
                    ' timer.
                    Click(loDialog, "btnProcess")
                End Sub
        Next
        InProgram(DialogResult.OK, Sub(loForm)
            ' Row 1 is ZP2.
            SelectRow(loForm, 1)
            Click(loForm, "btnPopupSRMaster")
            Click(loForm, "btnPopupPRMaster")
            Assert.Equal({"Process complete", "Process complete"}, _Boxes)
            ' One row in each detail table, with the request code chosen in its popup.
            Assert.Equal("ZR1 ZQ1", String.Join(" ", GSM043Fixture.Scalar("SELECT CREQUEST_CODE FROM ICM_REQUEST_MASTER_DT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'"),
                                                    GSM043Fixture.Scalar("SELECT CREQUEST_CODE FROM PJM_REQUEST_MASTER_DT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'")))
        End Sub)
    End Sub
End Class

Public Class GSM04300LookUpTest
    Inherits GSM043ScreenTest

    Public Sub New(poFixture As GSM043Fixture)
        MyBase.New(poFixture)
    End Sub

    ''' <summary>
    ''' The journal group and category lookups of a new product list the company's rows and fill the
    ''' code and name of the chosen one.
    ''' </summary>
    <Fact>
    Public Sub GSM04300_lookups_fill_journal_group_and_category()
        ' Set before each lookup button, so one registered action picks the wanted row in both
        ' lookups.
        Dim lcField As String = "", lcCode As String = ""
        _Dialogs(GetType(RHAPSODY_LookUp.LookUpForm)) = Sub(loDialog)
                                                            ' The lookup form holds exactly one
                                                            ' R_ReturnLookUpAndFind, or Single fails.
                                                            Dim loReturn As R_ReturnLookUpAndFind = loDialog.Controls.OfType(Of R_ReturnLookUpAndFind)().Single()
                                                            Dim loList = loReturn.R_BindingSource.List.Cast(Of Object)().ToList()
                                                            ' CallByName reads the property named lcField of
                                                            ' each row; with no match FindIndex gives -1.
                                                            loReturn.R_BindingSource.Position = loList.FindIndex(Function(r) CStr(CallByName(r, lcField, CallType.Get)) = lcCode)
                                                            ' OK returns the row at the set position to the
                                                            ' screen.
                                                            loReturn.R_OKButton.PerformClick()
                                                        End Sub
        InProgram(DialogResult.OK, Sub(loForm)
            Click(loForm, "btnAdd")
            Type(loForm, "txtPrdctId", "ZP7")
            lcField = "cJrngrpCode" : lcCode = "ZJ2"
            Click(loForm, "btnLookupJrnGrp")
            lcField = "cCategoryCode" : lcCode = "ZC1"
            Click(loForm, "btnLookupCategory")
            ' Spares and Tools are the names of ZJ2 and ZC1 in the fixture.
            Assert.Equal("ZJ2 Spares ZC1 Tools", String.Join(" ", {"txtJrnGrpCode", "txtJrnGrpDesc", "txtCatCode", "txtCatDesc"}.Select(Function(x) Member(Of Control)(loForm, x).Text)))
            Click(loForm, "btnCancel")
        End Sub)
    End Sub
End Class

Public Class GSM043001ImportTest
    Inherits GSM043ScreenTest

    Public Sub New(poFixture As GSM043Fixture)
        MyBase.New(poFixture)
    End Sub

    ''' <summary>
    ''' A one-sheet .xlsx (Sheet1) with the header row and the given rows, cells as inline strings.
    ''' </summary>
    Private Shared Function Workbook(ParamArray paRows As String()()) As String
        ' GetTempFileName creates an empty file; the .xlsx path added to its name is a new one,
        ' which ZipFile.Open creates.
        Dim lcFile As String = IO.Path.GetTempFileName() & ".xlsx"
        Dim lcMain As String = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
        Dim lcRel As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        ' Header row first, then the given rows; row i gets number i + 1 and cell j the letter
        ' ChrW(65 + j), so the second cell of the first data row is B2.
        Dim lcRows As String = String.Concat({New String() {"ProductID", "ProductName", "JournalGrpCd", "Unit1", "CategoryID", "SubCategoryID"}}.Concat(paRows).Select(
            Function(r, i) "<row r=""" & (i + 1) & """>" & String.Concat(r.Select(Function(c, j) "<c r=""" & ChrW(65 + j) & (i + 1) & """ t=""inlineStr""><is><t>" & c & "</t></is></c>")) & "</row>"))
        ' The parts a reader needs: content types, the package relationship to the workbook, the
        ' workbook with Sheet1 as rId1, that relationship to sheet1.xml, and the sheet.
        Dim loParts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & lcRel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""" & lcMain & """ xmlns:r=""" & lcRel & """><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & lcRel & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""" & lcMain & """><sheetData>" & lcRows & "</sheetData></worksheet>"}}
        Using loZip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(lcFile, IO.Compression.ZipArchiveMode.Create)
            For Each loPart In loParts
                ' Each part becomes one zip entry, written as text by a StreamWriter.
                Using loWriter As New IO.StreamWriter(loZip.CreateEntry(loPart.Key).Open())
                    loWriter.Write(loPart.Value)
                End Using
            Next
        End Using
        Return lcFile
    End Function

    <Fact>
    Public Sub GSM043001_previews_and_imports_products_from_Excel()
        ' ZP3 with a sub-category, ZP4 without one.
        Dim lcFile As String = Workbook({"ZP3", "Pliers", "ZJ1", "PCS", "ZC1", "ZS1"}, {"ZP4", "Vise", "ZJ2", "PCS", "ZC1", ""})
        _Dialogs(GetType(GSM04300Front.GSM043001)) = Sub(loDialog)
                                                         ' The file name is set directly, without the file
                                                         ' dialog.
                                                         Member(Of Control)(loDialog, "txtFileName").Text = lcFile
                                                         Click(loDialog, "btnImport")
                                                         ' The preview shows the names of the first row's
                                                         ' codes: ZJ1, ZC1 and ZS1.
                                                         Assert.Equal("Stock Tools Hand tools", String.Join(" ", {"txtJrnGrpDesc", "txtCatDesc", "txtSubCatDesc"}.Select(Function(x) Member(Of Control)(loDialog, x).Text)))
                                                         Click(loDialog, "btnProcess")
                                                         ' Waits up to 30 seconds for the process's box,
                                                         ' pumping messages so the timer can see and answer
                                                         ' it.
                                                         Dim ldUntil As Date = Date.Now.AddSeconds(30)
                                                         Do While Not _Boxes.Contains("Process complete") AndAlso Date.Now < ldUntil
                                                             Application.DoEvents()
                                                             Threading.Thread.Sleep(100)
                                                         Loop
                                                     End Sub
        InProgram(DialogResult.OK, Sub(loForm)
            Click(loForm, "btnPopupImport")
            ' The first box seen is the process's.
            Assert.Equal("Process complete", _Boxes.First())
            ' ZS1 is kept for ZP3; ZP4 has none.
            Assert.Equal("Pliers ZS1 Vise", String.Join(" ", Stored("CPRODUCT_NAME", "ZP3"), Stored("CSCATEGORY_CODE", "ZP3"), Stored("CPRODUCT_NAME", "ZP4")))
            Assert.Equal({"ZP1", "ZP2", "ZP3", "ZP4"}, Ids(loForm))
            ' an edit of the name only of an imported product, shown after another one, leaves its empty units, taxes and UPC NULL
            SelectRow(loForm, 2)
            SelectRow(loForm, 3)
            Click(loForm, "btnEdit")
            Type(loForm, "txtPrdctName", "Bench vise")
            Click(loForm, "btnSave")
            ' CONCAT_WS skips NULL arguments but not empty strings, so a result holding only the
            ' name means every other column is NULL.
            Assert.Equal("Bench vise", Stored("CONCAT_WS('|', CPRODUCT_NAME, CUNIT2, CUNIT3, CUNIT_STAKE, CUNIT_RECIPE, CTAX_CODE1, CTAX_CODE2, CUPC)", "ZP4"))
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM043001_previews_a_shorter_workbook_after_a_longer_one()
        ' The longer workbook has two rows, the shorter one.
        Dim lcLong As String = Workbook({"ZP3", "Pliers", "ZJ1", "PCS", "ZC1", ""}, {"ZP4", "Vise", "ZJ2", "PCS", "ZC1", ""})
        Dim lcShort As String = Workbook({"ZP5", "Saw", "ZJ1", "PCS", "ZC1", "ZS1"})
        Dim lcShown As String = Nothing
        _Dialogs(GetType(GSM04300Front.GSM043001)) = Sub(loDialog)
                                                         Member(Of Control)(loDialog, "txtFileName").Text = lcLong
                                                         Click(loDialog, "btnImport")
                                                         ' the second row current, then the shorter workbook loaded
                                                         Dim loGrid = Member(Of R_RadGridView)(loDialog, "gvImport")
                                                         ' The second row is made current, so the shorter
                                                         ' preview must drop a row that is current.
                                                         loGrid.CurrentRow = loGrid.Rows(1)
                                                         Application.DoEvents()
                                                         Member(Of Control)(loDialog, "txtFileName").Text = lcShort
                                                         Click(loDialog, "btnImport")
                                                         ' Grid IDs followed by the three descriptions, read
                                                         ' while the dialog is open and asserted after.
                                                         lcShown = String.Join(" ", loGrid.Rows.Select(Function(r) CStr(r.Cells("CPRODUCT_ID").Value)).Concat({"txtJrnGrpDesc", "txtCatDesc", "txtSubCatDesc"}.Select(Function(x) Member(Of Control)(loDialog, x).Text)))
                                                     End Sub
        InProgram(DialogResult.OK, Sub(loForm) Click(loForm, "btnPopupImport"))
        ' No box means no error was shown while loading either workbook.
        Assert.Empty(_Boxes)
        ' Only ZP5 is left, with the names of its ZJ1, ZC1 and ZS1.
        Assert.Equal("ZP5 Stock Tools Hand tools", lcShown)
    End Sub
End Class

Public Class GSM043004PrintTest
    Inherits GSM043ScreenTest

    Public Sub New(poFixture As GSM043Fixture)
        MyBase.New(poFixture)
    End Sub

    <Fact>
    Public Sub GSM043004_prints_the_product_list_the_translate_popup_lists_the_products_and_the_change_log_gets_its_parameter()
        Dim lcViewer As String = Nothing
        Dim lcTable As String = Nothing
        ' The print dialog prints at once with what it shows first.
        _Dialogs(GetType(GSM04300Front.GSM043004)) = Sub(loDialog) Click(loDialog, "btnPrint")
        ' Matched by exact type, so only a plain Form, the report viewer, gets this action; its
        ' caption is kept.
        _Dialogs(GetType(Form)) = Sub(loViewer) lcViewer = loViewer.Text
        Dim lcRows As String = Nothing
        _Dialogs(GetType(GSM05005Front.GSM05005)) = Sub(loDialog)
                                                        ' The table name the translate popup was given.
                                                        lcTable = Member(Of String)(loDialog, "pcTableName")
                                                        ' Language id is typed before Refresh.
                                                        Member(Of Control)(loDialog, "txtId").Text = "id"
                                                        Click(loDialog, "btnRefresh")
                                                        ' Each row as code=description.
                                                        lcRows = String.Join(" ", Member(Of R_RadGridView)(loDialog, "gvGSM05005").Rows.Select(Function(r) r.Cells("_cCode").Value & "=" & r.Cells("_cDescription").Value))
                                                    End Sub
        Dim llCalled As Boolean
        ' the change log opens in its call mode (its filter panel hidden) only when it gets its parameter
        _Dialogs(GetType(GSI00200Front.GSI00200)) = Sub(loDialog) llCalled = Not Member(Of Control)(loDialog, "Panel_1").Visible
        InProgram(DialogResult.OK, Sub(loForm)
            Click(loForm, "btnPopupPrint")
            ' No box during printing.
            Assert.Empty(_Boxes)
            Assert.Equal("Product List", lcViewer)
            SelectRow(loForm, 0)
            Click(loForm, "btnPopupTranslate")
            Assert.Equal("GSM_PRODUCT", lcTable)
            Assert.Empty(_Boxes)
            ' A substring check on the joined rows, so rows before or after are allowed.
            Assert.Contains("ZP1=Hammer ZP2=Wrench", lcRows)
            Click(loForm, "btnPopupChanges")
            Assert.True(llCalled)
        End Sub)
    End Sub

    <Fact>
    Public Sub GSM043004_prints_a_products_stored_reorder_level_yield_purchase_unit_factors_and_tax_name()
        ' ZP1 gets stored values that each printed field can be matched against.
        GSM043Fixture.Execute("UPDATE GSM_PRODUCT SET NQTY_REORDER = 40, NYIELD_PCT = 95, IPURCHASE_UNIT = 2, NCONV_FACTOR_STAKE = 2, NCONV_FACTOR_RECIPE = 3, CTAX_CODE1 = 'ZT1' " &
                              "WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP1'")
        Dim loPrinted As New List(Of String)
        _Dialogs(GetType(GSM04300Front.GSM043004)) = Sub(loDialog)
                                                         ' Printed first as it opens, then again with the
                                                         ' product card chosen.
                                                         Click(loDialog, "btnPrint")
                                                         Member(Of R_RadRadioButton)(loDialog, "rbPrdctCard").IsChecked = True
                                                         Click(loDialog, "btnPrint")
                                                     End Sub
        ' the PDF that the viewer's Export saves, its text as the BPI tests read it
        _Dialogs(GetType(Form)) = Sub(loViewer)
                                      ' The viewer holds one CrystalReportViewer whose source is
                                      ' the report document.
                                      Dim loReport = CType(loViewer.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer).Single().ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                                      Using loPdf = PdfSharp.Pdf.IO.PdfReader.Open(loReport.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                                          ' Text of every Tj operator on every page, as strings.
                                          Dim laTexts = loPdf.Pages.Cast(Of PdfSharp.Pdf.PdfPage).SelectMany(Function(p) PdfSharp.Pdf.Content.ContentReader.ReadContent(p).OfType(Of PdfSharp.Pdf.Content.Objects.COperator)) _
                                                             .Where(Function(o) o.OpCode.Name = "Tj").Select(Function(o) CType(o.Operands(0), PdfSharp.Pdf.Content.Objects.CString).Value)
                                          ' For each field the first text beginning with its name
                                          ' and a colon, Nothing if none; one line per report,
                                          ' headed by the viewer's caption.
                                          loPrinted.Add(loViewer.Text & ": " & String.Join(" | ", {"NQTY_REORDER", "NYIELD_PCT", "CPURCHASE_UNIT", "NCONV_FACTOR_STAKE", "NCONV_FACTOR_RECIPE", "CTAX_NAME1"}.Select(
                                                            Function(c) laTexts.FirstOrDefault(Function(t) t.StartsWith(c & ":")))))
                                      End Using
                                  End Sub
        InProgram(DialogResult.OK, Sub(loForm) Click(loForm, "btnPopupPrint"))
        Assert.Empty(_Boxes)
        ' Both reports print the same values: quantities and factors with four decimals, the yield
        ' with two, and the purchase unit and the tax by their names.
        Assert.Equal({"Product List", "Product Card"}.Select(Function(x) x & ": NQTY_REORDER: 40.0000 | NYIELD_PCT: 95.00 | CPURCHASE_UNIT: BOX | NCONV_FACTOR_STAKE: 2.0000 | NCONV_FACTOR_RECIPE: 3.0000 | CTAX_NAME1: Tax one"), loPrinted)
    End Sub
End Class
