Imports R_BackEnd

''' <summary>
''' Tests of the GSM-B screens through their back classes on the loaded database (db/load.sh), each with a
''' mistake the code refuses. Test rows use the property ZP01 and the company ZTS, removed before
''' and after; RCD's chart of accounts (1101, 4101) is the seeded one.
''' </summary>
Public Class GSMBTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from a cleanup followed by
    ''' two transaction codes and two departments: ZT1 (module BP) and ZT2 (module GS), ZD1 with the
    ''' everyone flag set and ZD2 without.
    ''' </summary>
    Public Sub New()
        Cleanup()
        Call New R_Db().SqlExecNonQuery("INSERT INTO GSM_TRANSACTION_CODE (CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME, CMODULE_ID, DUPDATE_DATE) VALUES ('ZP01', 'ZT1', 'Test one', 'BP', NOW()), ('ZP01', 'ZT2', 'Test two', 'GS', NOW())")
        Call New R_Db().SqlExecNonQuery("INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, LEVERYONE_FLAG) VALUES ('ZP01', 'ZD1', 'Dept one', 1), ('ZP01', 'ZD2', 'Dept two', 0)")
    End Sub

    ''' <summary>
    ''' Runs after each test, even one whose assertion failed, and removes the same rows so no ZP01,
    ''' ZTS or ztest data carries into the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    ''' <summary>
    ''' Rows are matched first by property ZP01 across the six transaction and department tables,
    ''' then by company ZTS, Z-prefixed account numbers and user ztest; the LIKE 'Z%' clause also
    ''' reaches rows written under company RCD, such as the property assignment of Z100 made in the
    ''' chart-of-accounts test.
    ''' </summary>
    Private Shared Sub Cleanup()
        For Each lcTable In {"GSM_TRANSACTION_CODE", "GSM_TRANSACTION_NUMBER", "GSM_TRANSACTION_DEPARTMENT", "GSM_TRANSACTION_APPROVAL", "GSM_TRANSACTION_PARAM", "GSM_DEPARTMENT"}
            Call New R_Db().SqlExecNonQuery("DELETE FROM " & lcTable & " WHERE CPROPERTY_ID = 'ZP01'")
        Next
        For Each lcQuery In {"DELETE FROM GSB_COA WHERE CCOMPANY_ID = 'ZTS' OR CGLACCOUNT_NO LIKE 'Z%'", "DELETE FROM GSB_COA_PROPERTY WHERE CCOMPANY_ID = 'ZTS' OR CGLACCOUNT_NO LIKE 'Z%'",
                             "DELETE FROM GSB_CENTRALIZED_DATA WHERE CCOMPANY_ID = 'ZTS'", "DELETE FROM GST_UPLOAD_ERROR_STATUS WHERE CUSER_ID = 'ztest'",
                             "DELETE FROM GST_UPLOAD_PROCESS_STATUS WHERE CUSER_ID = 'ztest'", "DELETE FROM GST_SPLIT_UPLOAD WHERE CUSER_ID = 'ztest'"}
            Call New R_Db().SqlExecNonQuery(lcQuery)
        Next
    End Sub

    ''' <summary>
    ''' Reads the first column of the first row; a query that returns no rows makes Rows(0) throw
    ''' instead of returning Nothing.
    ''' </summary>
    Private Shared Function Scalar(pcQuery As String) As Object
        Return New R_Db().SqlExecQuery(pcQuery).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Draws the next reference number for the code under ZP01 through the stored procedure's
    ''' output variable; the fixed date 20240115 is what puts period 202401 into numbers such as
    ''' ZT2-202401-000001.
    ''' </summary>
    Private Shared Function Number(pcTransactionCode As String) As Object
        Return Scalar("DECLARE @X VARCHAR(30); EXEC RSP_GET_REFERENCE_NUMBER 'ZP01', '" & pcTransactionCode & "', '20240115', @X OUTPUT; SELECT @X")
    End Function

    ''' <summary>
    ''' Requires the action to throw, of any exception type, and hands back the message so callers
    ''' can match text such as "already exists".
    ''' </summary>
    Private Shared Function Refused(poAction As Action) As String
        Return Assert.ThrowsAny(Of Exception)(poAction).Message
    End Function

    ''' <summary>
    ''' Uploads the rows as the client does (one chunk) and runs the batch class by its name.
    ''' </summary>
    Private Shared Function Batch(pcClassName As String, poRows As Object, ParamArray poPar() As Object) As R_UploadAndProcessKey
        ' A new GUID per call keeps each batch's uploaded rows and error status apart; company ZTS
        ' and user ztest are the values Cleanup deletes.
        Dim loKey As New R_UploadAndProcessKey With {.COMPANY_ID = "ZTS", .USER_ID = "ztest", .KEY_GUID = Guid.NewGuid().ToString("N")}
        Dim loPar As New List(Of R_KeyValue)
        ' Reads poPar as name and value pairs: ("cPropertyId", "ZP01", "lRestrict", True) gives
        ' two entries; with an odd count the loop ends at Length - 2, so a trailing name without a
        ' value is dropped.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar.Add(New R_KeyValue With {.Key = CStr(poPar(i)), .Value = poPar(i + 1)})
        Next
        ' Every row goes in one serialized chunk with sequence number 1; R_ProcessData then runs
        ' the named class against the data stored under the same key, so this upload has to come
        ' first.
        R_ProcessAndUploadBack.R_UploadData(New R_UploadData With {.Key = loKey, .SEQ_NO = 1, .DATA = R_Utility.Serialize(poRows)})
        R_ProcessAndUploadBack.R_ProcessData(New R_UploadCommand With {.Key = loKey, .UploadType = eUploadType.BatchProcess, .ClassName = pcClassName, .UserParameters = loPar})
        Return loKey
    End Function

    <Fact>
    Public Sub Numbering_EditGenerateAndNumber_RefusesDuplicateCode()
        Dim loCls As New GSM01000Back.GSM01000Cls()
        ' ZT1 comes from the constructor, and its module id BP is expected to resolve to the name
        ' Building Permit.
        Dim loCode = loCls.R_GetRecord(New GSM01000Back.GSM01000DTO With {.CPROPERTY_ID = "ZP01", .cTransactionCode = "ZT1"})
        Assert.Equal("Building Permit", loCode.cModuleName)
        ' Only the two seeded codes exist for ZP01, and they are expected in code order.
        Assert.Equal({"ZT1", "ZT2"}, loCls.getTransProfile(New GSM01000Back.GSM01000DTO With {.CPROPERTY_ID = "ZP01"}).Select(Function(x) x.cTransactionCode))

        ' Sets incremental numbering with prefix AB, delimiter "/", a three-digit counter and a
        ' single sequence part "04", the other three parts left empty.
        loCode.cCompanyId = "RCD" : loCode.cUpdateBy = "ztest" : loCode.lIncrementFlag = True : loCode.cPeriodMode = "0" : loCode.cPrefix = "AB"
        loCode.cPrefixDelim = "/" : loCode.iNumberLength = 3 : loCode.cSequence01 = "04" : loCode.cSequence02 = "" : loCode.cSequence03 = "" : loCode.cSequence04 = ""
        loCls.R_Save(loCode, eCRUDMode.EditMode)
        ' Prefix, delimiter and counter padded to iNumberLength give AB + "/" + 001 for the first
        ' number drawn.
        Assert.Equal("AB/001", Number("ZT1"))
        ' Once a number has been drawn, ZP01 counts as having used numbering; the next two checks
        ' pin the expected results of cekNumbering and cekApproval for this code.
        Assert.True(loCls.NumberingHasUsedInTransaction("ZP01"))
        Assert.False(loCls.cekNumbering(loCode))
        Assert.True(loCls.cekApproval(loCode))
        ' The record saved above already exists, so saving it again in add mode is refused.
        Assert.Contains("already exists", Refused(Sub() loCls.R_Save(loCode, eCRUDMode.AddMode)))

        ' ZT2 has never been edited in this test, yet after generateNumbering for ZP01 it draws
        ' code, period 202401 from the fixed date, and a six-digit counter.
        loCls.generateNumbering("ZP01")
        Assert.Equal("ZT2-202401-000001", Number("ZT2"))

        ' ZT3 takes all of ZT1's settings plus four more delimiters; cPrefixDelim still holds "/"
        ' from the edit above.
        loCode.cTransactionCode = "ZT3" : loCode.cDeptDelim = "." : loCode.cTransDelim = "-" : loCode.cPeriodDelim = "/" : loCode.cNumberDelim = "."
        loCls.R_Save(loCode, eCRUDMode.AddMode)
        Dim loAdded = loCls.R_GetRecord(New GSM01000Back.GSM01000DTO With {.CPROPERTY_ID = "ZP01", .cTransactionCode = "ZT3"})
        ' Each of the five delimiters reads back as it was saved, the last one being the prefix
        ' delimiter carried over from ZT1.
        Assert.Equal({".", "-", "/", ".", "/"}, {loAdded.cDeptDelim, loAdded.cTransDelim, loAdded.cPeriodDelim, loAdded.cNumberDelim, loAdded.cPrefixDelim})
    End Sub

    <Fact>
    Public Sub DepartmentList_BatchSavesCheckedDepartmentsAndRestrictFlag()
        Dim loCls As New GSM01000Back.GSM01001Cls()
        ' The parameter names must match those the batch class reads; ZD2 is the only checked
        ' department, sent with the restrict flag on.
        Batch("GSM01000Back.GSM01001Cls", New List(Of GSM01000Common.GSM01000CommonDTO) From {New GSM01000Common.GSM01000CommonDTO With {.cDeptCode = "ZD2"}},
              "cPropertyId", "ZP01", "cTransactionCode", "ZT1", "cUpdateBy", "ztest", "dDate", Date.Now, "lRestrict", True)

        Assert.True(loCls.getRestrictFlag("ZP01", "ZT1"))
        ' After the batch, ZD2 must be the only department whose LSELECTED is set for ZT1.
        Assert.Equal({"ZD2"}, loCls.getListDepartment("ZP01", "ZT1").Where(Function(x) x.LSELECTED).Select(Function(x) x.CDEPT_CODE))
    End Sub

    <Fact>
    Public Sub LastNumbers_AddEditDelete_RefusesDuplicateKey()
        Dim loCls As New GSM01000Back.GSM01010Cls()
        ' Last number 7 for ZT1 in period 2024-01 and department ZD1; the test company RCD is the
        ' seeded one.
        Dim loNum As New GSM01000Back.GSM01010DTO With {.CPROPERTY_ID = "ZP01", .cCompanyId = "RCD", .cTransactionCode = "ZT1", .cYear = "2024", .cPeriodNo = "01",
                                                         .cDeptCode = "ZD1", .iLastNumber = 7, .cUserId = "ztest"}
        loCls.R_Save(loNum, eCRUDMode.AddMode)
        Assert.Contains("already exists", Refused(Sub() loCls.R_Save(loNum, eCRUDMode.AddMode)))
        ' True for the seeded code ZT1 and false for NONE.
        Assert.True(loCls.cekTransCode(loNum))
        Assert.False(loCls.cekTransCode(New GSM01000Back.GSM01010DTO With {.CPROPERTY_ID = "ZP01", .cTransactionCode = "NONE", .cDeptCode = "ZD1"}))
        loNum.iLastNumber = 9
        loCls.R_Save(loNum, eCRUDMode.EditMode)
        ' Single() requires exactly one grid row, and that row must carry ZD1's name from the
        ' department table.
        Dim loRow = loCls.getDataGridTransNum(loNum).Single()
        Assert.Equal({"9", "Dept one"}, {CStr(loRow.iLastNumber), loRow.cDeptName})
        ' After the delete the same key selects nothing.
        loCls.R_Delete(loNum)
        Assert.Empty(loCls.getDataGridTransNum(loNum))
    End Sub

    <Fact>
    Public Sub Approvers_DepartmentNameAndAllowedUsers()
        Dim loCls As New GSM01000Back.GSM01020Cls()
        Assert.Equal("Dept two", loCls.getCmbDepartmentDESC(New GSM01000Back.GSM01020DTO With {.CPROPERTY_ID = "ZP01", .cDeptCode = "ZD2"}))
        ' An unknown department gives an empty name, not an exception.
        Assert.Equal("", loCls.getCmbDepartmentDESC(New GSM01000Back.GSM01020DTO With {.CPROPERTY_ID = "ZP01", .cDeptCode = "NONE"}))
        ' In department mode the user list for ZD1 must include appr1, a user from the loaded
        ' database.
        Assert.Contains("appr1", loCls.getListUserDesc(New GSM01000Back.GSM01020DTO With {.CPROPERTY_ID = "ZP01", .cDeptCode = "ZD1", .lDeptMode = True, .cUserId = ""}).Select(Function(x) x.cUserId))
        Dim loAppr As New GSM01000Back.GSM01020DTO With {.CPROPERTY_ID = "ZP01", .cCompanyId = "RCD", .cTransactionCode = "ZT1", .cDeptCode = "ZD1", .cUserId = "appr1",
                                                         .cUserLogin = "ztest", .iSequence = 1, .lDeptMode = True}
        loCls.R_Save(loAppr, eCRUDMode.AddMode)
        ' On add, both the creator and the updater columns take cUserLogin.
        Assert.Equal("ztest ztest", Scalar("SELECT CONCAT(CCREATE_BY, ' ', CUPDATE_BY) FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'ZP01' AND CUSER_ID = 'appr1'"))
        loAppr.cUserLogin = "zedit" : loCls.R_Save(loAppr, eCRUDMode.EditMode)
        ' An edit writes the new login to the updater column.
        Assert.Equal("zedit", Scalar("SELECT CUPDATE_BY FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = 'ZP01' AND CUSER_ID = 'appr1'"))
    End Sub

    <Fact>
    Public Sub UserLevelParameters_UploadThenEdit_RefusesAddOfExistingCode()
        Dim loCls As New GSM01000Back.GSM01030Cls()
        ' Uploads parameter ZP1 for ZT1 at user level 2 with value 100; the names passed after the
        ' rows are the ones the batch class reads.
        Batch("GSM01000Back.GSM01030Cls", New List(Of GSM01000Common.ExcelDTO) From {New GSM01000Common.ExcelDTO With {.CODE = "ZP1", .DESCRIPTION = "Limit", .USER_LEVEL = 2, .VALUE = 100}},
              "cPropertyId", "ZP01", "cTransactionCode", "ZT1", "cUpdateBy", "ztest", "dUpdateDate", Date.Now)
        Dim loPar As New GSM01000Back.GSM01030ParamDTO With {.CPROPERTY_ID = "ZP01", .cTransactionCode = "ZT1", .cCompanyId = "RCD", .cCode = "ZP1", .lActiveFlag = False,
                                                             .iUserLevel = 3, .iValue = 50, .cUpdateBy = "ztest"}
        Assert.Equal(100, loCls.getTransParam(loPar).Single().iValue)
        ' An edit replaces the user level, the value and the active flag of the uploaded row.
        loCls.R_Save(loPar, eCRUDMode.EditMode)
        Assert.Equal({"3", "50", "False"}, loCls.getTransParam(loPar).Select(Function(x) {CStr(x.iUserLevel), CStr(x.iValue), CStr(x.lActiveFlag)}).Single())
        ' ZP1 exists after the upload, so adding it is refused, while the new code ZP2 below is
        ' accepted with its description and update user stored.
        Assert.Contains("already exists", Refused(Sub() loCls.R_Save(loPar, eCRUDMode.AddMode)))
        loCls.R_Save(New GSM01000Back.GSM01030ParamDTO With {.CPROPERTY_ID = "ZP01", .cTransactionCode = "ZT1", .cCompanyId = "RCD", .cCode = "ZP2", .cDescription = "Cap",
                                                             .lActiveFlag = True, .iUserLevel = 1, .iValue = 20, .cUpdateBy = "ztest"}, eCRUDMode.AddMode)
        Assert.Equal({"Cap", "1", "20", "True", "ztest"}, loCls.getTransParam(loPar).Where(Function(x) x.cCode = "ZP2").Select(Function(x) {x.cDescription, CStr(x.iUserLevel), CStr(x.iValue), CStr(x.lActiveFlag), x.cUpdateBy}).Single())
    End Sub

    <Fact>
    Public Sub TransactionCodes_EditAndList()
        Dim loCls As New GSM01100Back.GSM01100CLS()
        ' ZT2 was seeded in module GS and is renamed and given after-approval status 08.
        Dim loCode = loCls.R_GetRecord(New GSM01100Back.GSM01100DTO With {.CPROPERTY_ID = "ZP01", .CTRANSACTION_CODE = "ZT2"})
        loCode.CTRANSACTION_NAME = "Renamed" : loCode.CAFTER_APPROVAL_STATUS = "08" : loCode.CUSER_ID = "ztest"
        loCls.R_Save(loCode, eCRUDMode.EditMode)
        Assert.Equal("08", loCls.R_GetRecord(loCode).CAFTER_APPROVAL_STATUS)
        Assert.Equal("Renamed", loCls.GetTransactionList(loCode).Single(Function(x) x.CTRANSACTION_CODE = "ZT2").CTRANSACTION_NAME)
        ' The property list for company RCD as user admin must contain P001, and the module list
        ' must contain BP.
        Assert.Contains("P001", loCls.GetCmbProperty(New GSM01100Back.GSM01100DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin"}).Select(Function(x) x.CCODE))
        Assert.Contains("BP", loCls.GetCmbModule(loCode).Select(Function(x) x.CCODE))
    End Sub

    <Fact>
    Public Sub ChartOfAccounts_AddEditDeleteImportAssign_RefusesDuplicateAndBadRows()
        Dim loCls As New GSM01300Back.GSM01300Cls()
        ' Account Z100 of the test company ZTS, type 0, balance sheet side B and debit D.
        Dim loAcc As New GSM01300Back.GSM01300DTO With {.cCompanyId = "ZTS", .cGlAccountTp = "0", .cGlAccountNo = "Z100", .cGlAccountName = "Petty cash", .cBsIs = "B", .cDbCr = "D", .cCreateBy = "ztest", .cUpdateBy = "ztest"}
        loCls.R_Save(loAcc, eCRUDMode.AddMode)
        ' The same account number is refused a second time.
        Assert.Contains("already exists", Refused(Sub() loCls.R_Save(loAcc, eCRUDMode.AddMode)))
        loAcc.cGlAccountName = "Small cash"
        loCls.R_Save(loAcc, eCRUDMode.EditMode)
        Assert.Equal("Small cash", loCls.getCoaList("ZTS", "0").Single().cGlAccountName)

        Dim loKey = Batch("GSM01300Back.GSM01300Cls", New List(Of GSM01300BackCommon.GSM01300TemporaryDTO) From {
            New GSM01300BackCommon.GSM01300TemporaryDTO With {.CGLACCOUNT_NO = "Z200", .CGLACCOUNT_NAME = "Imported", .CBSIS = "I", .CDBCR = "C"},
            New GSM01300BackCommon.GSM01300TemporaryDTO With {.CGLACCOUNT_NO = "Z300", .CGLACCOUNT_NAME = "Bad", .CBSIS = "X", .CDBCR = "C"}},
            "cGlAccountTp", "0", "dDate", "20240101", "CACTION", "IMPORT")
        ' The list holds the edited Z100 and the imported Z200 only, so the bad row left no
        ' account behind.
        Assert.Equal({"Z100", "Z200"}, loCls.getCoaList("ZTS", "0").Select(Function(x) x.cGlAccountNo))
        Assert.Contains("B or I", CStr(Scalar("SELECT CERROR_MESSAGE FROM GST_UPLOAD_ERROR_STATUS WHERE CKEY_GUID = '" & loKey.KEY_GUID & "'")))

        ' Assigns property P001 to account Z100 of company RCD.
        Batch("GSM01300Back.GSM01300Cls", New List(Of GSM01300BackCommon.GSM01302CommonDTO) From {New GSM01300BackCommon.GSM01302CommonDTO With {.cPropertyId = "P001"}},
              "cCompanyId", "RCD", "cGlAccountNo", "Z100", "cGlAccountTp", "0", "cUserId", "ztest", "dCreateDate", "20240101")
        ' True lists the assigned properties and False the rest, so P001 appears only in the
        ' first.
        Assert.Equal({"P001"}, loCls.getPropertyList("RCD", "Z100", True).Select(Function(x) x.cPropertyId))
        Assert.DoesNotContain("P001", loCls.getPropertyList("RCD", "Z100", False).Select(Function(x) x.cPropertyId))

        ' Report over RCD accounts 1101 to 4101, balance sheet only, sorted by mode 1 and printing
        ' assignments; the expected rows are 1101 with P001 and 1102 with no property.
        Dim loReport = loCls.getReport(New GSM01300Back.GSM01300DTO With {.cCompanyId = "RCD", .cGlAccountTp = "0", .cFrAcno = "1101", .cToAcno = "4101", .lCGlAccountBS = True, .nSortBy = 1, .lPrtAsgn = True})
        Assert.Equal({"1101|P001", "1102|"}, loReport.Select(Function(x) x.CGLACCOUNT_NO & "|" & x.CPROPERTY_ID))

        ' Deleting Z100 leaves only the imported Z200 under ZTS.
        loCls.R_Delete(loAcc)
        Assert.Equal({"Z200"}, loCls.getCoaList("ZTS", "0").Select(Function(x) x.cGlAccountNo))
    End Sub

    <Fact>
    Public Sub Synchronise_CopiesSourceChartOfAccounts_RefusesPropertyWithoutSource()
        Dim loCls As New GSB01010Back.GSB01010Cls()
        ' Without a centralised data row, ZTS has no source company and an empty string comes
        ' back.
        Assert.Equal("", loCls.ValidateProperty("ZTS"))
        Call New R_Db().SqlExecNonQuery("INSERT INTO GSB_CENTRALIZED_DATA (CCOMPANY_ID, CDATA_CODE, CSOURCE_COMPANY_ID) VALUES ('ZTS', '0003', 'RCD')")
        ' One row for data code 0003 with source RCD makes RCD the source, and the data code list
        ' then holds just that code.
        Assert.Equal("RCD", loCls.ValidateProperty("ZTS"))
        Assert.Equal("Chart of accounts", loCls.GetCmbDataCode("ZTS").Single().CDATA_DESC)
        ' ZTS has no centralised row for code 0004, so synchronising it is refused.
        Assert.Contains("cannot be synchronised", Refused(Sub() loCls.SynchronizeProcess(New GSB01010Back.GSB01010DTO With {.CCOMPANY_ID = "ZTS", .CDATA_CODE = "0004"})))

        loCls.SynchronizeProcess(New GSB01010Back.GSB01010DTO With {.CCOMPANY_ID = "ZTS", .CDATA_CODE = "0003", .CUSER_ID = "ztest"})
        ' After the copy, ZTS must hold as many chart-of-accounts rows as its source RCD.
        Assert.Equal(Scalar("SELECT COUNT(*) FROM GSB_COA WHERE CCOMPANY_ID = 'RCD'"), Scalar("SELECT COUNT(*) FROM GSB_COA WHERE CCOMPANY_ID = 'ZTS'"))
    End Sub
End Class
