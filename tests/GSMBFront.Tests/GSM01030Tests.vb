Imports System.Reflection
Imports AccessButtonBack
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports X = DocumentFormat.OpenXml.Spreadsheet
Imports R_Client
Imports R_FrontEnd

''' <summary>
''' The pop-ups of GSM01000 (user-level parameters and their Excel upload) and of GSM01300 (import,
''' property assignment, print), each opened from its program as the program opens it.
''' </summary>
<Collection("GSMBFront")>
Public Class GSM01030Tests
    ''' <summary>
    ''' Texts of the message boxes the timer answered, kept in the order they appeared, so tests can
    ''' compare the whole list including its length and order; xUnit makes a new instance of the
    ''' class for each test, so it starts empty in every test.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)
    ''' <summary>What to do in a dialog of a type when it opens; it is closed afterwards.</summary>
    Private ReadOnly _Dialogs As New Dictionary(Of Type, Action(Of Form))
    ''' <summary>
    ''' Forms already handed over; the timer fires every 50 ms while a form stays open, so without
    ''' this set a dialog would get its action again and a box's text would be added again on each
    ''' tick.
    ''' </summary>
    Private ReadOnly _Seen As New HashSet(Of Form)
    ''' <summary>
    ''' The first exception thrown inside a dialog action; the action runs later from the message
    ''' loop, where a throw would not reach the test, so it is kept here and thrown again once the
    ''' program has closed.
    ''' </summary>
    Private _DialogError As Exception

    ''' <summary>
    ''' Runs the program opened from the client's program list while a timer answers each message box
    ''' with OK, keeping its text, and hands each dialog in _Dialogs to its action.
    ''' </summary>
    Private Sub InProgram(pcProgram As String, poAction As Action(Of R_FormBase))
        ' A Windows Forms timer ticks on the screen's thread whenever messages are pumped,
        ' including inside the loop of a modal dialog or message box, which is what lets it answer
        ' windows the program is waiting on.
        Using loTimer As New Timer With {.Interval = 50}
            AddHandler loTimer.Tick, Sub()
                                         ' ToList takes a snapshot first, because answering or
                                         ' closing a form changes Application.OpenForms while it
                                         ' is being walked; only visible forms not handled before
                                         ' are taken.
                                         For Each loForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso Not _Seen.Contains(f)).ToList()
                                             ' A local of the loop body, so the deferred lambda
                                             ' below closes over this form and not a later one.
                                             Dim loOpen = loForm
                                             If loOpen.GetType().Name = "MessageBoxForm" Then
                                                 _Seen.Add(loOpen)
                                                 ' The box's text is read from its non-public field
                                                 ' msgbox_text by reflection; setting DialogResult on
                                                 ' a modal form then closes it and returns OK to
                                                 ' whoever showed it.
                                                 _Boxes.Add(CStr(loOpen.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(loOpen)))
                                                 loOpen.DialogResult = DialogResult.OK
                                             ElseIf _Dialogs.ContainsKey(loOpen.GetType()) Then
                                                 ' Marked as seen before its action is queued, so
                                                 ' ticks that fire while the action runs, which can
                                                 ' pump messages, do not queue it a second time.
                                                 _Seen.Add(loOpen)
                                                 ' BeginInvoke lets the Tick handler return and runs
                                                 ' the action later on the dialog's thread, so the
                                                 ' action can itself click buttons that open nested
                                                 ' dialogs or boxes, and the timer keeps answering
                                                 ' those.
                                                 loOpen.BeginInvoke(New MethodInvoker(Sub()
                                                                                          Try
                                                                                              ' The action is looked up by the form's exact
                                                                                              ' runtime type, so a key of GetType(Form) matches
                                                                                              ' only plain Form instances and never a subclass.
                                                                                              _Dialogs(loOpen.GetType())(loOpen)
                                                                                          Catch ex As Exception
                                                                                              ' If() keeps the first failure and ignores later
                                                                                              ' ones.
                                                                                              _DialogError = If(_DialogError, ex)
                                                                                          End Try
                                                                                          ' Closed whether or not the action failed, so the
                                                                                          ' program's wait on the dialog ends and the test
                                                                                          ' goes on instead of hanging.
                                                                                          loOpen.Close()
                                                                                      End Sub))
                                             End If
                                         Next
                                     End Sub
            ' Started before logon, so any box shown while logging on or opening the program is
            ' answered as well.
            loTimer.Start()
            Login.R_Logon(GSMBFrontFixture.COMPANY, "admin", "admin123")
            ' The program is opened the way the client's program list opens it, and Using disposes
            ' its form once poAction returns.
            Using loForm = New MainForm().R_OpenProgram(New ProgramDTO With {.CPROGRAM_ID = pcProgram, .CPROGRAM_NAME = pcProgram})
                ' Pumps pending messages so the form's load work finishes before the test touches
                ' its controls.
                Application.DoEvents()
                poAction(loForm)
            End Using
        End Using
        ' After the program closes, every dialog handed to an action is disposed; message boxes
        ' are left out.
        For Each loDialog In _Seen.Where(Function(f) f.GetType().Name <> "MessageBoxForm")
            loDialog.Dispose()
        Next
        ' Wrapped so the failure inside a dialog shows up as this test's failure, with the
        ' original exception as its inner exception.
        If _DialogError IsNot Nothing Then Throw New Exception("in a dialog", _DialogError)
    End Sub

    ''' <summary>
    ''' A typed wrapper over GSMBScreens.Ctl, which finds a property or field of that name; CType
    ''' throws if the member is not of type T.
    ''' </summary>
    Private Shared Function Ctl(Of T)(poForm As Object, pcName As String) As T
        Return CType(GSMBScreens.Ctl(poForm, pcName), T)
    End Function

    ''' <summary>Clicks as the user does.</summary>
    Private Shared Sub Click(poButton As Control)
        ' OnClick is called by reflection rather than through PerformClick, which only some
        ' controls have; this raises Click on any control, such as popup and lookup controls.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(poButton, {EventArgs.Empty})
        ' Lets the work queued by the click handlers run before the caller goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clicks a button that starts a batch and waits for the box pcBox, which the batch's end shows on the screen's thread.
    ''' </summary>
    Private Sub Batch(poButton As Control, pcBox As String)
        ' The click returns before the batch is done; its closing box is recorded by the timer in
        ' _Boxes.
        Click(poButton)
        ' At most 30 seconds of waiting before the assertion below fails.
        Dim ldUntil As Date = Date.Now.AddSeconds(30)
        ' DoEvents pumps messages so the timer can tick and record the box, and Sleep keeps the
        ' loop from spinning while the batch runs.
        Do While Not _Boxes.Contains(pcBox) AndAlso Date.Now < ldUntil
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        ' Fails with the list of boxes seen if pcBox never appeared within the time limit.
        Assert.Contains(pcBox, _Boxes)
    End Sub

    ''' <summary>A one-sheet .xlsx, cells as inline strings, the first at row pnFirstRow of column pcFirstColumn.</summary>
    Private Shared Function Workbook(pcSheet As String, pnFirstRow As Integer, pcFirstColumn As Char, ParamArray paRows As String()()) As String
        ' A new path in the temp folder ending in .xlsx, which SpreadsheetDocument.Create writes.
        Dim lcFile As String = IO.Path.GetTempFileName() & ".xlsx"
        Using loDoc = SpreadsheetDocument.Create(lcFile, SpreadsheetDocumentType.Workbook)
            Dim loBook = loDoc.AddWorkbookPart()
            Dim loSheet = loBook.AddNewPart(Of WorksheetPart)()
            ' Row i goes to row pnFirstRow + i and cell j to the column whose letter is
            ' pcFirstColumn + j, e.g. with row 2 and column B the first row fills B2 to E2 and
            ' "40" of the third row lands in E4; letters are counted by character code, so the
            ' last column must stay within Z; every cell is an inline string, numbers included.
            loSheet.Worksheet = New X.Worksheet(New X.SheetData(paRows.Select(Function(r, i) New X.Row(r.Select(Function(c, j) New X.Cell(New X.InlineString(New X.Text(c))) With {
                .CellReference = ChrW(AscW(pcFirstColumn) + j) & (pnFirstRow + i), .DataType = X.CellValues.InlineString})) With {.RowIndex = CUInt(pnFirstRow + i)})))
            ' The one sheet, named pcSheet with SheetId 1, is tied to the worksheet part through
            ' the relationship id the workbook part gave it.
            loBook.Workbook = New X.Workbook(New X.Sheets(New X.Sheet With {.Id = loBook.GetIdOfPart(loSheet), .SheetId = 1UI, .Name = pcSheet}))
        End Using
        ' The package has been saved and closed by the end of the Using, so the file can be opened
        ' by the screen.
        Return lcFile
    End Function

    ''' <summary>GSM01000's user-level parameters pop-up of its current transaction code.</summary>
    Private Sub InParameters(poAction As Action(Of Form))
        ' Registered before the program opens, so the GSM01030 pop-up gets poAction as soon as the
        ' timer finds it.
        _Dialogs(GetType(GSM01000Front.GSM01030)) = poAction
        InProgram("GSM01000", Sub(loForm)
                                  Dim loGrid = Ctl(Of R_RadGridView)(loForm, "gvTransCode")
                                  ' Code 110040 is made the current row so the parameter pop-up
                                  ' opens for that transaction code.
                                  loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_cTransactionCode").Value) = "110040")
                                  ' Lets the row change be handled before the button is clicked.
                                  Application.DoEvents()
                                  Click(Ctl(Of Control)(loForm, "btnParameter"))
                              End Sub)
    End Sub

    <Fact>
    Public Sub GSM01030_lists_the_parameters_of_the_transaction_and_saves_an_edited_value()
        ' Two parameters of property GBF01 under 110040, ZA at user level 1 and ZB at level 2,
        ' updated by "setup" so the later update by admin shows.
        GSMBFrontFixture.Execute("INSERT INTO GSM_TRANSACTION_PARAM (CPROPERTY_ID, CTRANSACTION_CODE, CCODE, CDESCRIPTION, LACTIVE_FLAG, IUSER_LEVEL, IVALUE, CUPDATE_BY, DUPDATE_DATE) VALUES " &
                                 "('GBF01', '110040', 'ZA', 'Limit A', 1, 1, 100, 'setup', NOW()), ('GBF01', '110040', 'ZB', 'Limit B', 1, 2, 200, 'setup', NOW())")
        InParameters(Sub(loDialog)
                         Dim loGrid = Ctl(Of R_RadGridView)(loDialog, "gvTransParam")
                         ' The grid lists the two parameters in this order, code before
                         ' description.
                         Assert.Equal({"ZA Limit A", "ZB Limit B"}, loGrid.Rows.Select(Function(r) r.Cells("_cCode").Value & " " & r.Cells("_cDescription").Value))
                         ' The first pass tries level 120, which is refused; the second tries 7,
                         ' which is stored.
                         For Each lnLevel In {120, 7}
                             ' The level cell of the second row is made current and its editor
                             ' opened and closed before the values are set.
                             loGrid.CurrentRow = loGrid.Rows(1)
                             loGrid.CurrentColumn = loGrid.Columns("_iUserLevel")
                             loGrid.BeginEdit()
                             loGrid.EndEdit()
                             loGrid.Rows(1).Cells("_iUserLevel").Value = lnLevel
                             loGrid.Rows(1).Cells("_iValue").Value = 250
                             ' Moving to the first row leaves the second, which is when its new
                             ' values are checked and saved.
                             loGrid.CurrentRow = loGrid.Rows(0)
                             Application.DoEvents()
                         Next
                     End Sub)
        ' a level above 99 is refused with the screen's message; the next try is stored
        Assert.Equal({"PS045 - User level must be from 0 to 99."}, _Boxes)
        ' The saved row holds level 7, value 250 and the logged-on user admin as the one who
        ' updated it.
        Assert.Equal("7 250 admin", GSMBFrontFixture.Scalar("SELECT CONCAT_WS(' ', IUSER_LEVEL, IVALUE, CUPDATE_BY) FROM GSM_TRANSACTION_PARAM WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040' AND CCODE = 'ZB'"))
    End Sub

    <Fact>
    Public Sub GSM01000UploadForm_uploads_the_parameters_of_an_Excel_sheet()
        ' Headers in B2 to E2, then two data rows in B3 to E4, every value given as text.
        Dim lcFile = Workbook("Sheet1", 2, "B"c, {"CODE", "DESCRIPTION", "USER_LEVEL", "VALUE"}, {"ZU1", "Upload one", "3", "30"}, {"ZU2", "Upload two", "4", "40"})
        ' Counts how many times the upload pop-up has opened, so its two openings can act
        ' differently.
        Dim lnOpened As Integer
        _Dialogs(GetType(GSM01000Front.GSM01000UploadForm)) = Sub(loUpload)
                                                                   lnOpened += 1
                                                                   ' The pop-up's OK button is the first child control
                                                                   ' of R_ReturnPopUp1.
                                                                   Dim loOK = Ctl(Of Control)(loUpload, "R_ReturnPopUp1").Controls(0)
                                                                   ' without a file the screen asks for one
                                                                   If lnOpened = 1 Then
                                                                       ' The first opening clicks OK with no file chosen,
                                                                       ' which raises the PS018 box; the timer answers it
                                                                       ' and the pop-up is closed after the action.
                                                                       Click(loOK)
                                                                   Else
                                                                       ' The second opening gets the workbook's path typed
                                                                       ' in and waits for the batch's closing box.
                                                                       Ctl(Of Control)(loUpload, "txtFile").Text = lcFile
                                                                       Batch(loOK, "Process Complete")
                                                                   End If
                                                               End Sub
        InParameters(Sub(loDialog)
                         ' Each click opens the upload pop-up once, so the first is answered
                         ' without a file and the second with one.
                         Click(Ctl(Of Control)(loDialog, "popUpUpload"))
                         Click(Ctl(Of Control)(loDialog, "popUpUpload"))
                     End Sub)
        ' Only these two boxes appeared, in this order.
        Assert.Equal({"PS018 - Choose a file to upload.", "Process Complete"}, _Boxes)
        ' Both uploaded codes were stored with their levels and values, turned from the sheet's
        ' text into numbers.
        Assert.Equal("ZU1 3 30 ZU2 4 40", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', CCODE, IUSER_LEVEL, IVALUE) ORDER BY CCODE SEPARATOR ' ') FROM GSM_TRANSACTION_PARAM " &
                                                                  "WHERE CPROPERTY_ID = 'GBF01' AND CTRANSACTION_CODE = '110040' AND CCODE LIKE 'ZU%'"))
    End Sub

    ''' <summary>GSM01300 on account type 0, listed, with the pop-up of button pcButton answered by poAction.</summary>
    Private Sub InAccounts(pcButton As String, poType As Type, poAction As Action(Of Form), Optional poBefore As Action(Of R_FormBase) = Nothing)
        ' Registered under the pop-up's type so the action runs as soon as the button opens it.
        _Dialogs(poType) = poAction
        InProgram("GSM01300", Sub(loForm)
                                  ' Account type "0" is chosen by value and Refresh lists its
                                  ' accounts before anything else is done.
                                  Ctl(Of Object)(loForm, "cmbAccountType").SelectedValue = "0"
                                  Click(Ctl(Of Control)(loForm, "btnRefresh"))
                                  ' Optional step between listing and clicking, such as choosing
                                  ' the account the pop-up should work on.
                                  poBefore?.Invoke(loForm)
                                  Click(Ctl(Of Control)(loForm, pcButton))
                              End Sub)
    End Sub

    <Fact>
    Public Sub GSM01301_imports_the_accounts_of_an_Excel_sheet_and_reports_a_bad_row()
        ' Sheet "Account" starting at A1 with headers and three rows; the third has BS/IS "X",
        ' which the import refuses.
        Dim lcFile = Workbook("Account", 1, "A"c, {"Account_No", "Account_Name", "BSIS", "DbCr"}, {"9101", "Imported cash", "B", "D"}, {"9102", "Imported sales", "I", "C"}, {"9103", "Bad row", "X", "D"})
        InAccounts("btnImport", GetType(GSM01300Front.GSM01301),
                   Sub(loDialog)
                       ' The pop-up shows by name the account type chosen on the main screen.
                       Assert.Equal("Normal account", Ctl(Of Control)(loDialog, "txtAccountType").Text)
                       Ctl(Of Control)(loDialog, "txtFileSource").Text = lcFile
                       ' Import reads the sheet into the pop-up's grid, all three rows, the bad
                       ' one as well.
                       Click(Ctl(Of Control)(loDialog, "btnImport"))
                       Assert.Equal(3, Ctl(Of R_RadGridView)(loDialog, "gvGSM01301").Rows.Count)
                       ' Process stores the valid rows and reports the bad one by its row number,
                       ' 3.
                       Batch(Ctl(Of Control)(loDialog, "btnProcess"), "3 - BS/IS must be B or I and Db/Cr D or C.")
                   End Sub)
        ' The two valid accounts were stored with type 0 and their BS/IS and Db/Cr; 9103 is not
        ' among them.
        Assert.Equal("9101 Imported cash 0 B D 9102 Imported sales 0 I C", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR) " &
                                                                                                "ORDER BY CGLACCOUNT_NO SEPARATOR ' ') FROM GSB_COA WHERE CCOMPANY_ID = 'GBF' AND CGLACCOUNT_NO LIKE '91%'"))
    End Sub

    <Fact>
    Public Sub GSM01302_assigns_the_chosen_property_to_the_account()
        ' Account 9201 of type 0 with no property yet, for the pop-up to work on.
        GSMBFrontFixture.Execute("INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES ('GBF', '9201', 'Deposits', '0', 'B', 'D', 'admin', NOW(), 'admin', NOW())")
        InAccounts("btnProperty", GetType(GSM01300Front.GSM01302),
                   Sub(loDialog)
                       ' The pop-up shows the number and name of the row chosen on the main
                       ' screen.
                       Assert.Equal("9201 Deposits", Ctl(Of Control)(loDialog, "txtAccountNo").Text & " " & Ctl(Of Control)(loDialog, "txtAccountName").Text)
                       Dim loAvailable = Ctl(Of R_RadGridView)(loDialog, "gvAvailable")
                       ' GBF01, the property the fixture made, is the only one available for the
                       ' account.
                       Assert.Equal({"GBF01"}, loAvailable.Rows.Select(Function(r) CStr(r.Cells("_cPropertyId").Value)))
                       ' The four move buttons carry these captions, in order add all, add,
                       ' remove, remove all.
                       Assert.Equal({">>", ">", "<", "<<"}, {"rrbAddAll", "rrbAdd", "rrbRemove", "rrbRemoveAll"}.Select(Function(c) Ctl(Of Control)(loDialog, c).Text))
                       ' Adding the selected property moves it out of the available list, which is
                       ' left empty.
                       Click(Ctl(Of Control)(loDialog, "rrbAdd"))
                       Assert.Equal(0, loAvailable.Rows.Count)
                       Batch(Ctl(Of Control)(loDialog, "btnProcess"), "Process Complete")
                   End Sub,
                   Sub(loForm)
                       ' Run before the Property button, so 9201 is the current account when the
                       ' pop-up opens.
                       Dim loGrid = Ctl(Of R_RadGridView)(loForm, "gvCoa")
                       loGrid.CurrentRow = loGrid.Rows.First(Function(r) CStr(r.Cells("_cGlAccountNo").Value) = "9201")
                       Application.DoEvents()
                   End Sub)
        ' Process Complete is the only box of the whole run.
        Assert.Equal({"Process Complete"}, _Boxes)
        ' GROUP_CONCAT over the account's properties gives exactly GBF01, so one assignment was
        ' stored.
        Assert.Equal("GBF01", GSMBFrontFixture.Scalar("SELECT GROUP_CONCAT(CPROPERTY_ID) FROM GSB_COA_PROPERTY WHERE CCOMPANY_ID = 'GBF' AND CGLACCOUNT_NO = '9201'"))
    End Sub

    <Fact>
    Public Sub GSM01303_prints_the_account_range_chosen_by_code_and_lookup_sorted_by_number_or_name()
        ' Accounts 9301 and 9302 form the range to print; 9303 lies past its end and must not be
        ' printed.
        GSMBFrontFixture.Execute("INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES " &
                                 "('GBF', '9301', 'Range start', '0', 'B', 'D', 'admin', NOW(), 'admin', NOW()), ('GBF', '9302', 'Range end', '0', 'I', 'C', 'admin', NOW(), 'admin', NOW()), " &
                                 "('GBF', '9303', 'Beyond range', '0', 'B', 'D', 'admin', NOW(), 'admin', NOW())")
        ' Text of each report shown, in the order printed.
        Dim loReports As New List(Of String)
        ' The lookup's action picks account 9302 from its list and confirms it, as a user choosing
        ' the ending account would.
        _Dialogs(GetType(RHAPSODY_LookUp.LookUpForm)) = Sub(loLookUp)
                                                            Dim loReturn = loLookUp.Controls.OfType(Of R_ReturnLookUpAndFind)().Single()
                                                            ' Rows are reached late bound through their
                                                            ' cGlaccountNo; FindIndex gives the position of 9302
                                                            ' in the bound list, which the binding source then
                                                            ' makes current.
                                                            loReturn.R_BindingSource.Position = loReturn.R_BindingSource.List.Cast(Of Object).ToList().FindIndex(Function(r) r.cGlaccountNo = "9302")
                                                            loReturn.R_OKButton.PerformClick()
                                                        End Sub
        ' Registered under plain Form, which matches a form only when its exact type is Form; the
        ' text of the first child of its first control is kept as the printed report.
        _Dialogs(GetType(Form)) = Sub(loViewer) loReports.Add(loViewer.Controls(0).Controls(0).Text)
        InAccounts("btnPrint", GetType(GSM01300Front.GSM01303),
                   Sub(loDialog)
                       ' OnLostFocus is raised directly, since the dialog never gets real focus,
                       ' and that is what makes the screen look up the typed code.
                       Dim loLostFocus = GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance)
                       Dim loStart = Ctl(Of Control)(loDialog, "txtStartingAccountCode")
                       ' an unknown number is refused beside its description
                       loStart.Text = "9399"
                       ' An unknown code, 9399, puts "Account not found." on the description box
                       ' through the error provider.
                       loLostFocus.Invoke(loStart, {EventArgs.Empty})
                       Assert.Equal("Account not found.", Ctl(Of ErrorProvider)(loDialog, "R_ErrorProvider1").GetError(Ctl(Of Control)(loDialog, "txtStartingAccountDesc")))
                       loStart.Text = "9301"
                       ' A known code, 9301, fills in its name.
                       loLostFocus.Invoke(loStart, {EventArgs.Empty})
                       Assert.Equal("Range start", Ctl(Of Control)(loDialog, "txtStartingAccountDesc").Text)
                       ' The lookup button opens the LookUpForm, whose action above chooses 9302
                       ' for the ending account.
                       Click(Ctl(Of Control)(loDialog, "lookEndingAccount"))
                       Assert.Equal("9302 Range end", Ctl(Of Control)(loDialog, "txtEndingAccountCode").Text & " " & Ctl(Of Control)(loDialog, "txtEndingAccountDesc").Text)
                       ' The first print uses the sort already set, by account number; the name
                       ' option is then chosen and the range printed again.
                       Click(Ctl(Of Control)(loDialog, "R_CrystalOptionButton1"))
                       Ctl(Of Object)(loDialog, "rdAccountName").IsChecked = True
                       Click(Ctl(Of Control)(loDialog, "R_CrystalOptionButton1"))
                   End Sub)
        ' the accounts of the range, by number, then by name
        Assert.Equal({"9301 9302", "9302 9301"}, loReports.Select(Function(r) String.Join(" ", r.Split(ChrW(10)).Where(Function(l) l.StartsWith("93")).Select(Function(l) l.Substring(0, 4)))))
    End Sub
End Class
