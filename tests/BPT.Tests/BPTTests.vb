Imports R_Common
Imports R_BackEnd

''' <summary>
''' Clears what the tests make: requests dated 2030 and their numbers. Requests of property TWR01
''' (db/84_bpt_seed.sql) are made on the reference date 20300115.
''' </summary>
Public Class BPTFixture
    Implements IDisposable

    ''' <summary>
    ''' The fixture clears before the tests as well as after them, so rows left by a run that ended
    ''' without Dispose cannot break the tests that expect the first number of the month, ending
    ''' 0001.
    ''' </summary>
    Public Sub New()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Work items are deleted before their headers. The number rows of the test year are dropped so
    ''' that getReferenceNo starts again from 0001. Rows are matched on the reference-date prefix
    ''' and the year, so the seed's requests with earlier dates are kept.
    ''' </summary>
    Public Shared Sub Cleanup()
        Dim loDb As New R_Db()
        loDb.SqlExecNonQuery("DELETE FROM BPT_TRANSACTION_DT WHERE CREFERENCE_DATE LIKE '2030%'")
        loDb.SqlExecNonQuery("DELETE FROM BPT_TRANSACTION_HD WHERE CREFERENCE_DATE LIKE '2030%'")
        loDb.SqlExecNonQuery("DELETE FROM GSM_TRANSACTION_NUMBER WHERE CCYEAR = '2030'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub
End Class

''' <summary>
''' xUnit makes one BPTFixture for the whole class and disposes it after the last test. The tests
''' share the database and the year's numbering, so each test uses its own reference numbers.
''' </summary>
Public Class BPTTests
    Implements IClassFixture(Of BPTFixture)

    Private Const PROPERTY_ID As String = "TWR01"
    Private Const REF_DATE As String = "20300115"

    ''' <summary>
    ''' FirstOrDefault returns Nothing when no header matches property, code and number.
    ''' DeleteRequest relies on this to prove that a header is gone.
    ''' </summary>
    Private Shared Function Status(pcCode As String, pcRefNo As String) As String
        Return New R_Db().SqlExecObjectQuery(Of String)("SELECT CTRANSACTION_STATUS FROM BPT_TRANSACTION_HD WHERE CPROPERTY_ID = {0} " &
            "AND CTRANSACTION_CODE = {1} AND CREFERENCE_NO = {2}", PROPERTY_ID, pcCode, pcRefNo).FirstOrDefault()
    End Function

    ''' <summary>
    ''' A work permit ready for Add with two work items. The first item's description holds
    ''' apostrophes, so the save and the read-back must carry quotes intact. The second item has no
    ''' description. The schedule runs over two dates, from 22:00 to 04:00.
    ''' </summary>
    Private Shared Function NewPermit(pcRefNo As String) As BPT00100Back.BPT00100DTO
        Return New BPT00100Back.BPT00100DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin", .CLANG_ID = "EN",
            .CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_DATE = REF_DATE, .CREFERENCE_NO = pcRefNo, .CTENANT_ID = "T002",
            .CUNIT_TYPE = "OFFICE", .CPIC_NAME = "Rina", .CPHONE_NO = "0812", .CWORK_SCH_DATE_FROM = "20300120",
            .CWORK_SCH_DATE_TO = "20300121", .CWORK_SCH_TIME_FROM = "22:00", .CWORK_SCH_TIME_TO = "04:00",
            .ODataGridDetailList = New List(Of BPT00100Common.BPT00100CommonDTO) From {
                New BPT00100Common.BPT00100CommonDTO With {.ISEQ_NO = 1, .CWORK_ITEM_LIST = "Wiring", .IQTY = 3, .CDESCRIPTION = "O'Brien's lamps"},
                New BPT00100Common.BPT00100CommonDTO With {.ISEQ_NO = 2, .CWORK_ITEM_LIST = "Carpet", .IQTY = 1}}}
    End Function

    ' Choose a property and list its requests, with the work items of one and the tenant and unit lookups.
    <Fact>
    Public Sub ListRequestsOfProperty()
        Dim loCls As New BPT00100Back.BPT00100CLS
        ' One parameter drives all five calls, so it names the seed's request and tenant together
        ' with the property.
        Dim loParam As New BPT00100Back.BPT00100DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin", .CLANG_ID = "EN",
                                                          .CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_NO = "WP2024010001", .CTENANT_ID = "T001"}

        Assert.Contains(PROPERTY_ID, loCls.getComboPropertyList(loParam).Select(Function(x) x.CCODE))
        ' Assert.Single with a predicate lets the list hold other rows but requires exactly one
        ' row with this number.
        Dim loRow = Assert.Single(loCls.getTransactionList(loParam), Function(x) x.CREFERENCE_NO = "WP2024010001")
        Assert.Equal({"Draft", "PT Kopi Pagi", "20240105"}, {loRow.CTRANSACTION_STATUS_NAME, loRow.CTENANT_NAME, loRow.CREFERENCE_DATE})
        Assert.Equal({"Ceiling repair", "Painting"}, loCls.getWorkingList(loParam).Select(Function(x) x.CWORK_ITEM_LIST))
        ' The tenant ids and unit codes are sorted before the compare, so the order the lookups
        ' return does not matter.
        Assert.Equal({"T001", "T002"}, loCls.getTenantList(loParam).Select(Function(x) x.CTENANT_ID).OrderBy(Function(x) x))
        Assert.Equal({"KIOSK", "SHOP"}, loCls.getComboUnitList(loParam).Select(Function(x) x.CCODE).OrderBy(Function(x) x))
    End Sub

    ' Add a request: the reference number and the default terms, then the header and its work items saved and read back.
    <Fact>
    Public Sub AddRequestWithReferenceNumber()
        Dim loCls As New BPT00100Back.BPT00100CLS
        ' With the year's number rows cleared, the first number is "WP", then the year and month
        ' of REF_DATE, then a four-digit counter 0001.
        Dim loRef = loCls.getReferenceNo(New BPT00100Back.BPT00100DTO With {.CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_DATE = REF_DATE})
        Assert.Equal("WP2030010001", loRef.CREFERENCE_NO)
        Assert.StartsWith("Work only within", loCls.getDefaultTermCondition(PROPERTY_ID).CTERMCONDITION)

        Dim loEntity = NewPermit(loRef.CREFERENCE_NO)
        loCls.R_Save(loEntity, eCRUDMode.AddMode)

        ' The read-back turns codes into names (status 00 to Draft, the tenant id, the unit type)
        ' and parses the yyyyMMdd reference date into DREFERENCE_DATE.
        Dim loRecord = loCls.R_GetRecord(loEntity)
        Assert.Equal({"Rina", "00", "Draft", "CV Buku Baru", "Office"},
                     {loRecord.CPIC_NAME, loRecord.CTRANSACTION_STATUS, loRecord.CTRANSACTION_STATUS_NAME, loRecord.CTENANT_NAME, loRecord.CUNIT_TYPE_NAME})
        Assert.Equal(New Date(2030, 1, 15), loRecord.DREFERENCE_DATE)
        ' If(x.CDESCRIPTION, "") maps Nothing to "", so the item saved without a description
        ' compares equal whether it reads back as Nothing or as empty.
        Assert.Equal({"O'Brien's lamps", ""}, loCls.getWorkingList(loEntity).Select(Function(x) If(x.CDESCRIPTION, "")))
        ' The counter has moved past the number used, so the next proposal for the same property
        ' and date ends in 0002.
        Assert.Equal("WP2030010002", loCls.getReferenceNo(loEntity).CREFERENCE_NO)
    End Sub

    ' Edit a request: header and work items replaced; the edit check against the tenant apps.
    <Fact>
    Public Sub EditRequest()
        Dim loCls As New BPT00100Back.BPT00100CLS
        Dim loEntity = NewPermit("E-0001")
        loCls.R_Save(loEntity, eCRUDMode.AddMode)

        loEntity.CPIC_NAME = "Dewi"
        loEntity.ODataGridDetailList.RemoveAt(0)
        loCls.R_Save(loEntity, eCRUDMode.EditMode)

        Assert.Equal("Dewi", loCls.R_GetRecord(loEntity).CPIC_NAME)
        Assert.Equal({"Carpet"}, loCls.getWorkingList(loEntity).Select(Function(x) x.CWORK_ITEM_LIST))
        ' The new request gives False and the seed's request gives True, so the check depends on
        ' the request and not only on the class.
        Assert.False(loCls.checkEditFromTenantApps(loEntity))
        Assert.True(loCls.checkEditFromTenantApps(New BPT00100Back.BPT00100DTO With {.CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_NO = "WP2024010001"}))
    End Sub

    ' Delete a request through the overtime class (015), whose delete sends the procedure's full argument list.
    <Fact>
    Public Sub DeleteRequest()
        Dim loCls As New BPT00400Back.BPT00400CLS
        Dim loEntity As New BPT00400Back.BPT00400DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin", .CLANG_ID = "EN",
            .CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_DATE = REF_DATE, .CTENANT_ID = "T001", .CUNIT_TYPE = "SHOP",
            .CWORK_SCH_DATE_FROM = "20300116", .CWORK_SCH_TIME_FROM = "18:00", .CWORK_SCH_TIME_TO = "23:00",
            .CTERMCONDITION = "terms", .COVT_FOR = "AC", .COVT_ZONE = "Zone A", .COVT_DESC = "Stock taking"}
        loEntity.CREFERENCE_NO = loCls.getReferenceNo(loEntity).CREFERENCE_NO
        loCls.R_Save(loEntity, eCRUDMode.AddMode)
        ' The save stored the code AC, and the read-back resolves it to its name.
        Assert.Equal("Air Conditioning", loCls.R_GetRecord(loEntity).COVT_FOR_NAME)

        loCls.R_Delete(loEntity)

        Assert.Null(Status("110040", loEntity.CREFERENCE_NO))
        Assert.DoesNotContain(loEntity.CREFERENCE_NO, loCls.getTransactionList(loEntity).Select(Function(x) x.CREFERENCE_NO))
    End Sub

    ' Submit, then approve or reject; redraft back to a draft. Approve and reject are enabled per property.
    <Fact>
    Public Sub SubmitApproveRejectRedraft()
        Dim loCls As New BPT00200Back.BPT00200Cls
        ' The lambda saves a bare draft under a typed number and returns its DTO, so each later
        ' step can work on the same entity.
        Dim Add = Function(pcRefNo As String)
                      Dim loDto As New BPT00200Back.BPT00200DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin",
                          .CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_DATE = REF_DATE, .CREFERENCE_NO = pcRefNo, .CTENANT_ID = "T001"}
                      loCls.R_Save(loDto, eCRUDMode.AddMode)
                      Return loDto
                  End Function
        Dim loApprove = Add("F-0001"), loReject = Add("F-0002")

        ' Status codes as asserted: 00 draft, 01 submitted, 03 approved, 09 rejected. Redraft
        ' takes 01 back to 00, so the request must be submitted again before it can be approved.
        loCls.doSubmitProcess(loApprove)
        Assert.Equal("01", Status("110020", "F-0001"))
        loCls.doRedraftProcess(loApprove)
        Assert.Equal("00", Status("110020", "F-0001"))
        loCls.doSubmitProcess(loApprove)
        loCls.doApproveProcess(loApprove)
        Assert.Equal("03", Status("110020", "F-0001"))

        loCls.doSubmitProcess(loReject)
        loCls.doRejectProcess(loReject)
        Assert.Equal("09", Status("110020", "F-0002"))

        ' For the same property the BPT00200 class enables approve and reject while the BPT00300
        ' class does not, so the setting is kept per class as well as per property.
        Assert.True(loCls.getEnableApproveReject(PROPERTY_ID))
        Assert.False(New BPT00300Back.BPT00300CLS().getEnableApproveReject(PROPERTY_ID))
    End Sub

    ' A step from the wrong status is refused with the back class's own message, and the status stays.
    <Fact>
    Public Sub WrongStatusStepIsRefused()
        Dim loCls As New BPT00300Back.BPT00300CLS
        Dim loEntity As New BPT00300Back.BPT00300DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin",
            .CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_DATE = REF_DATE, .CREFERENCE_NO = "RG-TYPED-1", .CTENANT_ID = "T002"}
        ' 110030 numbers are typed by the user: no number is made.
        Assert.True(loCls.getReferenceNo(loEntity).LENABLE_REFNO)
        loCls.R_Save(loEntity, eCRUDMode.AddMode)

        ' Approving a draft (status 00) is refused with ErrNo PSAPP.
        Dim loEx = Assert.Throws(Of R_Exception)(Sub() loCls.doApproveProcess(loEntity))
        Assert.Equal("PSAPP", loEx.ErrorList(0).ErrNo)
        Assert.Contains("cannot be approved", loEx.ErrorList(0).ErrDescp)
        loCls.doSubmitProcess(loEntity)
        Assert.Equal("PSSUB", Assert.Throws(Of R_Exception)(Sub() loCls.doSubmitProcess(loEntity)).ErrorList(0).ErrNo)
        Assert.Equal("01", Status("110030", "RG-TYPED-1"))
    End Sub

    ' Adding a number that exists, or none, gives the procedure's message and changes nothing.
    <Fact>
    Public Sub DuplicateOrEmptyReferenceNumberIsRefused()
        Dim loCls As New BPT00100Back.BPT00100CLS
        Dim loEx = Assert.Throws(Of R_Exception)(Sub() loCls.R_Save(NewPermit("WP2024010001"), eCRUDMode.AddMode))
        Assert.Contains("already exists", loEx.Message)
        Assert.Equal("Andi", loCls.R_GetRecord(New BPT00100Back.BPT00100DTO With {.CPROPERTY_ID = PROPERTY_ID, .CREFERENCE_NO = "WP2024010001"}).CPIC_NAME)
        ' An empty number is refused with a message containing "required".
        Assert.Contains("required", Assert.Throws(Of R_Exception)(Sub() loCls.R_Save(NewPermit(""), eCRUDMode.AddMode)).Message)
    End Sub
End Class
