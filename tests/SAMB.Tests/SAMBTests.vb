Imports R_BackEnd

''' <summary>
''' Tests of the SAM-B screens through their back classes on the loaded database (db/load.sh: the company RCD
''' uses the currencies IDR/USD, the line of business RES and the rate type BI), each with a mistake
''' the code refuses. Test rows use codes starting with Z and the company ZTS, removed before and after.
''' </summary>
Public Class SAMBTests
    Implements IDisposable

    ''' <summary>
    ''' Handed to the DTOs' DDATE as text. The currency test expects DCREATE_DATE to be exactly this
    ''' moment.
    ''' </summary>
    Private Const C_DATE As String = "2024-03-01 10:00:00"

    Public Sub New()
        ' xUnit builds the class anew for each test, so every test starts after a cleanup and ends
        ' with one through Dispose.
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    Private Shared Sub Cleanup()
        For Each lcQuery In {"DELETE FROM SAM_CURRENCY WHERE CCURRENCY_CODE LIKE 'Z%'", "DELETE FROM GSM_RATETYPE WHERE CRATETYPE_CODE LIKE 'Z%'",
                             "DELETE FROM SAM_LOB WHERE CLOB_CODE LIKE 'Z%'", "DELETE FROM SAM_MAIL_MERGE_TEMPLATE WHERE CTEMPLATE_ID LIKE 'Z%'",
                             "DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = 'ZTS' OR CUSER_ID = 'zother'", "DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'ZTS'",
                             "DELETE FROM GST_SPLIT_UPLOAD WHERE CUSER_ID = 'ztest'", "DELETE FROM GST_UPLOAD_ERROR_STATUS WHERE CUSER_ID = 'ztest'",
                             "DELETE FROM GST_UPLOAD_PROCESS_STATUS WHERE CUSER_ID = 'ztest'"}
            Call New R_Db().SqlExecNonQuery(lcQuery)
        Next
    End Sub

    Private Shared Function Scalar(pcQuery As String) As Object
        ' Unlike SamaFixture.Scalar, an empty result throws here instead of returning Nothing.
        Return New R_Db().SqlExecQuery(pcQuery).Rows(0)(0)
    End Function

    Private Shared Function Refused(poAction As Action) As String
        ' The test fails unless the action throws. The refusal is then judged by the text of its
        ' message.
        Return Assert.ThrowsAny(Of Exception)(poAction).Message
    End Function

    ''' <summary>
    ''' Uploads the rows as the client does (one chunk) and runs the batch class by its name.
    ''' </summary>
    Private Shared Function Batch(pcClassName As String, poRows As Object) As R_UploadAndProcessKey
        ' A fresh GUID makes each batch's upload rows and status rows separate from those of any
        ' other batch.
        Dim loKey As New R_UploadAndProcessKey With {.COMPANY_ID = "RCD", .USER_ID = "ztest", .KEY_GUID = Guid.NewGuid().ToString("N")}
        ' All rows are serialized into a single chunk with sequence number 1.
        R_ProcessAndUploadBack.R_UploadData(New R_UploadData With {.Key = loKey, .SEQ_NO = 1, .DATA = R_Utility.Serialize(poRows)})
        R_ProcessAndUploadBack.R_ProcessData(New R_UploadCommand With {.Key = loKey, .UploadType = eUploadType.BatchProcess, .ClassName = pcClassName,
            .UserParameters = New List(Of R_KeyValue) From {New R_KeyValue With {.Key = "USERID", .Value = "ztest"},
                                                            New R_KeyValue With {.Key = "DDATE", .Value = Date.Now}}})
        Return loKey
    End Function

    <Fact>
    Public Sub Currency_AddEditListDelete_RefusesDuplicateAndFlagsUsedCodes()
        Dim loCls As New SAM00100Back.SAM00100Cls()
        Dim loCurr As New SAM00100Back.SAM00100DTO With {.CCURRENCY_CODE = "ZZA", .CCURRENCY_NAME = "Test A", .CCURRENCY_SYMBOL = "A", .CUSER_ID = "ztest", .DDATE = C_DATE}

        loCls.R_Save(loCurr, eCRUDMode.AddMode)
        Assert.Contains("already exists", Refused(Sub() loCls.R_Save(loCurr, eCRUDMode.AddMode)))
        loCurr.CCURRENCY_NAME = "Test A2"
        loCls.R_Save(loCurr, eCRUDMode.EditMode)
        Assert.Equal("Test A2", loCls.R_GetRecord(loCurr).CCURRENCY_NAME)
        Assert.Equal(New Date(2024, 3, 1, 10, 0, 0), loCls.getCurrList().Single(Function(x) x.CCURRENCY_CODE = "ZZA").DCREATE_DATE.Value)
        ' checkCurr reports that the code exists.
        Assert.True(loCls.checkCurr("ZZA"))
        ' checkDel is True for IDR, which company RCD uses, and False for the unused ZZA.
        Assert.True(loCls.checkDel("IDR"))
        Assert.False(loCls.checkDel("ZZA"))
        loCls.R_Delete(loCurr)
        Assert.False(loCls.checkCurr("ZZA"))
    End Sub

    <Fact>
    Public Sub CurrencyImport_BatchSavesGoodRowsAndRecordsRowErrors()
        ' ZZC exists beforehand with symbol C, so the batch has to update it rather than insert
        ' it.
        Call New SAM00100Back.SAM00100Cls().R_Save(New SAM00100Back.SAM00100DTO With {.CCURRENCY_CODE = "ZZC", .CCURRENCY_NAME = "Old", .CCURRENCY_SYMBOL = "C", .CUSER_ID = "ztest", .DDATE = C_DATE}, eCRUDMode.AddMode)
        Dim loRows As New List(Of SAM00100Common.SAM00100ExcelDTO) From {
            New SAM00100Common.SAM00100ExcelDTO With {.CCURRENCY_CODE = "ZZB", .CCURRENCY_NAME = "Batch B"},
            New SAM00100Common.SAM00100ExcelDTO With {.CCURRENCY_CODE = "", .CCURRENCY_NAME = "No code"},
            New SAM00100Common.SAM00100ExcelDTO With {.CCURRENCY_CODE = "ZZC", .CCURRENCY_NAME = "Overwritten"}}

        Dim loKey = Batch("SAM00100Back.SAM00100Cls", loRows)

        Assert.Equal("Batch B", Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'ZZB'"))
        Assert.Equal("Overwritten", Scalar("SELECT CCURRENCY_NAME FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'ZZC'"))
        ' The Excel rows carry no symbol, and the update kept the existing one.
        Assert.Equal("C", Scalar("SELECT CCURRENCY_SYMBOL FROM SAM_CURRENCY WHERE CCURRENCY_CODE = 'ZZC'"))
        ' The suffix is appended to the key in place, so the key is changed only after the batch
        ' has run.
        loKey.KEY_GUID &= "|1|10"
        ' The single error belongs to row 2, the row with an empty code, while rows 1 and 3 were
        ' saved.
        Assert.Equal(2, R_ProcessAndUploadBack.R_GetErrorProcess(loKey).Single().SeqNo)
        ' An empty batch still reports itself finished.
        Assert.Equal(1, R_ProcessAndUploadBack.R_MonitoringProcess(Batch("SAM00100Back.SAM00100Cls", New List(Of SAM00100Common.SAM00100ExcelDTO))).lFinish)
    End Sub

    <Fact>
    Public Sub RateType_AddListDelete_RefusesDuplicatesAndUsedType()
        Dim loCls As New SAM00100Back.SAM00110Cls()
        Dim loType As New SAM00100Back.SAM00110DTO With {.cCompanyId = "RCD", .cRateTypeCode = "ZR1", .cRateTypeDesc = "Test rate", .cCreateBy = "ztest", .cUpdateBy = "ztest"}

        loCls.R_Save(loType, eCRUDMode.AddMode)
        Assert.Contains("already exists", Refused(Sub() loCls.R_Save(loType, eCRUDMode.AddMode)))
        ' A second code with the same description is refused.
        Assert.Contains("already used", Refused(Sub() loCls.R_Save(New SAM00100Back.SAM00110DTO With {.cCompanyId = "RCD", .cRateTypeCode = "ZR2", .cRateTypeDesc = "Test rate", .cCreateBy = "ztest", .cUpdateBy = "ztest"}, eCRUDMode.AddMode)))
        Assert.Equal("Test rate", loCls.getListRateType("RCD").Single(Function(x) x.cRateTypeCode = "ZR1").cRateTypeDesc)
        ' The rate type BI, used in the loaded data, cannot be deleted.
        Assert.Contains("BI is used", Refused(Sub() loCls.R_Delete(New SAM00100Back.SAM00110DTO With {.cCompanyId = "RCD", .cRateTypeCode = "BI"})))
        ' a description with braces is stored as typed, on add and on edit
        loType.cRateTypeDesc = "Rate {1} {{x}}"
        loCls.R_Save(loType, eCRUDMode.EditMode)
        Assert.Equal("Rate {1} {{x}}", loCls.R_GetRecord(loType).cRateTypeDesc)
        ' Braces are stored unchanged on add as well, so the description is never run through a
        ' format step.
        loCls.R_Save(New SAM00100Back.SAM00110DTO With {.cCompanyId = "RCD", .cRateTypeCode = "ZR3", .cRateTypeDesc = "{0} rate", .cCreateBy = "ztest", .cUpdateBy = "ztest"}, eCRUDMode.AddMode)
        Assert.Equal("{0} rate", Scalar("SELECT CRATETYPE_DESCRIPTION FROM GSM_RATETYPE WHERE CRATETYPE_CODE = 'ZR3'"))
        loCls.R_Delete(loType)
        Assert.Null(loCls.R_GetRecord(loType))
    End Sub

    <Fact>
    Public Sub LineOfBusiness_AddEditListDelete_RefusesDuplicateAndUsedCode()
        Dim loCls As New SAM00200Back.SAM00200Cls()
        Dim loLob As New SAM00200Common.SAM00200DTO With {.CLOB_CODE = "ZL1", .CLOB_NAME = "Test line", .LACTIVE_FLAG = True, .CUSER_ID = "ztest", .DDATE = C_DATE}

        loCls.R_Save(loLob, eCRUDMode.AddMode)
        Assert.Contains("already Exist", Refused(Sub() loCls.R_Save(loLob, eCRUDMode.AddMode)))
        loLob.CLOB_NAME = "Renamed"
        loLob.LACTIVE_FLAG = False
        loCls.R_Save(loLob, eCRUDMode.EditMode)
        Dim loRow = loCls.getLOBList().Single(Function(x) x.CLOB_CODE = "ZL1")
        Assert.Equal("Renamed", loRow.CLOB_NAME)
        Assert.False(loRow.LACTIVE_FLAG)
        Assert.True(loCls.checkLOB("ZL1"))
        ' The refusal names company RCD, which uses RES.
        Assert.Contains("Company Id : RCD", Refused(Sub() loCls.R_Delete(New SAM00200Common.SAM00200DTO With {.CLOB_CODE = "RES"})))
        loCls.R_Delete(loLob)
        Assert.Null(loCls.R_GetRecord(loLob))
    End Sub

    <Fact>
    Public Sub LineOfBusinessImport_BatchUpsertsActiveRows()
        Dim loRows As New List(Of SAM00200Common.SAM00200ExcelDTO) From {
            New SAM00200Common.SAM00200ExcelDTO With {.CLOB_CODE = "ZL2", .CLOB_NAME = "Batch line"},
            New SAM00200Common.SAM00200ExcelDTO With {.CLOB_CODE = "ZL2", .CLOB_NAME = "Batch line again"}}

        Dim loKey = Batch("SAM00200Back.SAM00200Cls", loRows)

        Assert.Equal("Batch line again", Scalar("SELECT CLOB_NAME FROM SAM_LOB WHERE CLOB_CODE = 'ZL2'"))
        ' The rows carry no active flag, yet the stored row is active.
        Assert.True(CBool(Scalar("SELECT LACTIVE_FLAG FROM SAM_LOB WHERE CLOB_CODE = 'ZL2'")))
        Assert.Equal(1, R_ProcessAndUploadBack.R_MonitoringProcess(loKey).lFinish)
    End Sub

    <Fact>
    Public Sub MailMergeTemplate_UploadInChunksListPreviewRenameDelete()
        Dim loCls As New SAM02200Back.SAM02200Cls()
        Dim loKey As New SAM02200Back.SplitKeyDTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "ztest", .CKEY_GUID = Guid.NewGuid().ToString("N")}
        Dim loFile As New SAM02200Back.SaveFileDTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "ztest", .CPROGRAM_ID = "SAM00200", .CTEMPLATE_ID = "ZT1",
                                                        .CTEMPLATE_NAME = "Test letter", .DDATE = C_DATE, .OKEY = loKey}
        ' The chunks are stored with sequence numbers 1 and 2. saveData joins them in that order.
        loCls.saveSplitData(New SAM02200Back.SplitDTO With {.oKey = loKey, .ISEQ_NO = 1, .ODATA = {80, 75}})
        loCls.saveSplitData(New SAM02200Back.SplitDTO With {.oKey = loKey, .ISEQ_NO = 2, .ODATA = {3, 4}})

        loCls.saveData(loFile)

        Assert.Equal("Test letter", loCls.getTemplateList("RCD").Single(Function(x) x.CTEMPLATE_ID = "ZT1").CTEMPLATE_NAME)
        Dim loDoc As New SAM02200Back.SAM02200DTO With {.CCOMPANY_ID = "RCD", .CPROGRAM_ID = "SAM00200", .CTEMPLATE_ID = "ZT1", .CTEMPLATE_NAME = "Renamed", .CUSER_ID = "ztest", .DDATE = C_DATE}
        ' The document holds chunk 1's bytes followed by chunk 2's bytes.
        Assert.Equal(New Byte() {80, 75, 3, 4}, loCls.getRecordDocument(loDoc).OTEMPLATE_DATA)
        ' saveData removes the chunks once they are joined.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM GST_SPLIT_UPLOAD WHERE CUSER_ID = 'ztest'")))
        ' A second save of the same template ID is refused.
        Assert.Contains("Already Exist", Refused(Sub() loCls.saveData(loFile)))
        loCls.R_Save(loDoc, eCRUDMode.EditMode)
        Assert.Equal("Renamed", loCls.R_GetRecord(loDoc).CTEMPLATE_NAME)
        loCls.R_Delete(loDoc)
        Assert.Null(loCls.R_GetRecord(loDoc))
    End Sub

    <Fact>
    Public Sub SessionLocks_ListTheCompanysLocksAndEndOne()
        Dim loCls As New SAM01500Back.SAM01500Cls()
        Call New R_Db().SqlExecNonQuery("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME) VALUES ('ZTS', 'Lock test')")
        ' The RCD lock of the other user must survive the delete below.
        Call New R_Db().SqlExecNonQuery("INSERT INTO SAT_LOCKING (CCOMPANY_ID, CUSER_ID, DLOGIN_DATE, DLAST_ACTIVITY_DATE, CCOMPUTER_ID) VALUES " &
                                        "('ZTS', 'admin', '2024-03-01 08:00:00', '2024-03-01 09:30:00', 'PC1'), ('RCD', 'zother', '2024-03-01 08:00:00', '2024-03-01 08:00:00', 'PC2')")

        Dim loLock = loCls.getLockingList("ZTS").Single()
        ' The dates come back as text in this exact format.
        Assert.Equal({"Lock test", "admin", "PC1", "2024-03-01 08:00:00", "2024-03-01 09:30:00"},
                     {loLock.CCOMPANY_NAME, loLock.CUSER_ID, loLock.CCOMPUTER_ID, loLock.CLOGIN_DATE, loLock.CLAST_ACTIVITY_DATE})
        Assert.NotEmpty(loLock.CUSER_NAME)

        ' Only the lock of company ZTS and user admin is ended.
        loCls.R_Delete(New SAM01500Back.SAM01500DTO With {.CCOMPANY_ID = "ZTS", .CUSER_ID = "admin"})
        Assert.Empty(loCls.getLockingList("ZTS"))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM SAT_LOCKING WHERE CUSER_ID = 'zother'")))
    End Sub

    <Fact>
    Public Sub DatabaseCopy_RefusesAnUnknownModeAndAMissingConnection()
        Dim loCls As New SAM01600Back.SAM01600Cls()

        ' Each mode value gives its own refusal. The same company is used in both calls.
        Assert.Contains("company was not found", Refused(Sub() loCls.CheckCompany(New SAM01600Back.ParameterDTO With {.InstanceMode = 3, .CompanyID = "RCD"})))
        Assert.Contains("No connection", Refused(Sub() loCls.CheckCompany(New SAM01600Back.ParameterDTO With {.InstanceMode = 2, .CompanyID = "RCD"})))
        Assert.Contains("Connection not found", Refused(Sub() loCls.GetDatabaseName(New SAM01600Back.ParameterDTO With {.InstanceMode = 2})))
    End Sub
End Class
