Imports MySqlConnector
Imports BPM00100Back
Imports BPM00200Back
Imports BPM00300Back
Imports BPM00500Back
Imports BPF00900Back

''' <summary>
''' Tests of the BPM screens through their back classes, on the database of App.config
''' (load it with DB_NAME=BIMASAKTI_BPM bash db/load.sh). Rows of the tests use ids starting with T.
''' </summary>
Public Class BpmTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It removes rows
    ''' whose ids start with T, the terms of P001, every approver of RCD and the test user, resets
    ''' IAPPROVAL_OPTION to 0 on every row of GSM_ACTIVITY_APPROVAL, and recreates tapprover as a
    ''' user of RCD.
    ''' </summary>
    Public Sub New()
        Execute("DELETE FROM BPM_PROPERTY WHERE CPROPERTY_ID LIKE 'T%'; DELETE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID LIKE 'T%';" &
                "DELETE FROM BPM_TENANT WHERE CTENANT_ID LIKE 'T%'; DELETE FROM BPM_TENANT_PROPERTY WHERE CTENANT_ID LIKE 'T%';" &
                "DELETE FROM BPM_TENANT_DOCUMENT WHERE CTENANT_ID LIKE 'T%'; DELETE FROM BPT_TRANSACTION_HD WHERE CTENANT_ID LIKE 'T%';" &
                "DELETE FROM BPM_TERM_CONDITION WHERE CPROPERTY_ID = 'P001'; DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'RCD';" &
                "DELETE FROM GST_ACTIVITY_APPROVAL_LOG WHERE CREFERENCE_NO LIKE 'T%'; DELETE FROM SAM_USER WHERE CUSER_ID = 'tapprover';" &
                "DELETE FROM SAM_USER_COMPANY WHERE CUSER_ID = 'tapprover'; UPDATE GSM_ACTIVITY_APPROVAL SET IAPPROVAL_OPTION = 0;" &
                "INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME) VALUES ('tapprover', 'Approver');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('RCD', 'tapprover', 'ADMIN')")
    End Sub

    ''' <summary>
    ''' Opens a new connection to BIMASAKTI_BPM, not the BIMASAKTI database of the screen tests. The
    ''' caller owns the open connection and must dispose it.
    ''' </summary>
    Private Shared Function Command(pcQuery As String) As MySqlCommand
        Dim loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI_BPM;User ID=bimasakti;Password=" &
                                          If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
        loConn.Open()
        Return New MySqlCommand(pcQuery, loConn)
    End Function

    Private Shared Sub Execute(pcQuery As String)
        Using loCmd = Command(pcQuery)
            loCmd.ExecuteNonQuery()
            ' Disposing the command does not close its connection, so the connection is disposed
            ' here before the command.
            loCmd.Connection.Dispose()
        End Using
    End Sub

    Private Shared Function Scalar(pcQuery As String) As Object
        Using loCmd = Command(pcQuery)
            ' Assigning to the function name sets the return value, which lets the connection be
            ' disposed before the function returns.
            Scalar = loCmd.ExecuteScalar()
            loCmd.Connection.Dispose()
        End Using
    End Function

    ''' <summary>
    ''' Fails unless the action throws an R_Exception; the description of its first error is
    ''' returned for matching.
    ''' </summary>
    Private Shared Function Message(poAction As Action) As String
        Return Assert.Throws(Of R_Exception)(poAction).ErrorList.First().ErrDescp
    End Function

    <Fact>
    Public Sub PropertyIsListedAddedEditedActivatedAndDeleted()
        Dim loCls As New BPM00100CLS()
        Dim loNew As New BPM00100DTO With {.CCOMPANY_ID = "RCD", .CPROPERTY_ID = "T01", .CPROPERTY_NAME = "Test Tower", .CCITY = "JKT",
                                           .CSTATE_ID = "DKI", .CCONTACT_NAME = "Ani", .CCONTACT_EMAIL = "ani@localhost", .CUSER_ID = "admin"}
        loCls.R_Save(loNew, eCRUDMode.AddMode)
        ' A second add with the same id must fail and leave the first one as it is.
        Assert.Contains("Property Id already exists", Message(Sub() loCls.R_Save(loNew, eCRUDMode.AddMode)))

        ' LNEW and LACTIVE pick which statuses are listed: after the add, the new list holds P002
        ' and T01.
        Dim loList = Function(plNew As Boolean, plActive As Boolean) loCls.GET_PROPERTY_LIST(New BPM00100DTO With {.CCOMPANY_ID = "RCD", .LNEW = plNew, .LACTIVE = plActive}).Select(Function(x) x.CPROPERTY_ID).ToList()
        Assert.Equal({"P002", "T01"}, loList(True, False))
        loNew.CPROPERTY_NAME = "Renamed"
        loNew.CPROPERTY_FLAG = "PROPERTY"
        loCls.R_Save(loNew, eCRUDMode.EditMode)
        ' A second edit on a fresh DTO sets only the URL link fields. The record still reads
        ' "Renamed" afterwards, so this edit does not clear the name.
        loCls.R_Save(New BPM00100DTO With {.CPROPERTY_ID = "T01", .CPROPERTY_FLAG = "URL", .LLINK_TO_BIMASAKTI_CORE = True, .CINTERNAL_CO_ID = "CORE1",
                                          .CINTERNAL_CO_ID_URL = "http://127.0.0.1:8091/", .CPROPERTY_LANGUAGE_ID = "en", .CUSER_ID = "admin"}, eCRUDMode.EditMode)
        Dim loRecord = loCls.R_GetRecord(New BPM00100DTO With {.CPROPERTY_ID = "T01"})
        ' After both edits the property is still in status New.
        Assert.Equal({"Renamed", "New", "CORE1"}, {loRecord.CPROPERTY_NAME, loRecord.CPROPERTY_STATUS_NAME, loRecord.CINTERNAL_CO_ID})
        Assert.True(loRecord.LLINK_TO_BIMASAKTI_CORE)
        Assert.Equal({"en", "id"}, loCls.GetCmbLanguage(New BPM00100DTO With {.CLANG_ID = "en"}).Select(Function(x) x.CCODE))

        ' After activation T01 joins P001 in the active list.
        loCls.ActiveInactive(loNew, "ACTIVE")
        Assert.Equal({"P001", "T01"}, loList(False, True))
        loCls.R_Delete(loNew)
        ' A deleted property gives Nothing from R_GetRecord.
        Assert.Null(loCls.R_GetRecord(loNew))
    End Sub

    <Fact>
    Public Sub ActivationApprovalRulesAndLog()
        Dim loCls As New BPM00100CLS()
        ' With option 0, as reset by the constructor, the rule names "All" as its approval user.
        Dim loRule = loCls.Check_RSP_ACTIVITY_VALIDITY("RCD", "BP00300").Single()
        Assert.Equal("All", loRule.CAPPROVAL_USER)

        ' Option 1 with one listed approver turns the rule into that user with mode 1.
        Execute("UPDATE GSM_ACTIVITY_APPROVAL SET IAPPROVAL_OPTION = 1 WHERE CCOMPANY_ID = 'RCD' AND CAPPROVAL_CODE = 'BP00300';" &
                "INSERT INTO GSX_ACTAPPV_USER (CCOMPANY_ID, CAPPROVAL_CODE, CAPPROVAL_USER) VALUES ('RCD', 'BP00300', 'tapprover')")
        loRule = loCls.Check_RSP_ACTIVITY_VALIDITY("RCD", "BP00300").Single()
        Assert.Equal({"tapprover", "1"}, {loRule.CAPPROVAL_USER, CStr(loRule.IAPPROVAL_MODE)})

        Dim loApproval As New BPF00900CLS()
        Dim loPar As New BPF00900DTO With {.cCompanyId = "RCD", .cActionCode = "BP00300", .cUserId = "tapprover"}
        ' 1 for the listed approver; admin, who is not listed, gives 0 below.
        Assert.Equal(1, loApproval.captainValidate(loPar))
        loApproval.userValidate(loPar)
        ' The active date is today as yyyyMMdd text.
        Assert.Equal(Date.Today.ToString("yyyyMMdd"), loApproval.RSP_GF_GET_ACTIVE_DATE(loPar).CACTIVE_DATE)
        Assert.Equal(0, loApproval.captainValidate(New BPF00900DTO With {.cCompanyId = "RCD", .cActionCode = "BP00300", .cUserId = "admin"}))
        ' A user with no SAM_USER_COMPANY row for the company is refused.
        Assert.Contains("is not a user of company", Message(Sub() loApproval.userValidate(New BPF00900DTO With {.cCompanyId = "RCD", .cUserId = "nobody"})))

        ' Call is needed to invoke a method on a new instance without a variable.
        Call New BPM00100UserAssignmentCLS().activityApprovalLog(New BPM00101DTO With {.CCOMPANY_ID = "RCD", .CAPPROVAL_CODE = "BP00300", .CREFERENCE_NO = "T01",
                                                                                         .CREFERENCE_INFO = "T01|moved", .CAPPROVAL_USER_ID = "tapprover", .CACTIVITY_USER_ID = "admin", .CAPPROVAL_NOTE = "moved"})
        Assert.Equal("tapprover", Scalar("SELECT CAPPROVAL_USER_ID FROM GST_ACTIVITY_APPROVAL_LOG WHERE CREFERENCE_NO = 'T01'"))
    End Sub

    <Fact>
    Public Sub UsersOfAPropertyAreAssignedWithTimeLimit()
        Dim loCls As New BPM00100UserAssignmentCLS()
        ' The end date lies one day before the start date, so the add must fail.
        Dim loUser As New BPM00101DTO With {.CCOMPANY_ID = "RCD", .CPROPERTY_ID = "P002", .CUSER_ID = "tapprover", .LTIME_LIMITATION = True,
                                            .CSTART_DATE = "20240101", .CEND_DATE = "20231231", .CLANG_ID = "admin"}
        Assert.Contains("End Date must not be before Start Date", Message(Sub() loCls.R_Save(loUser, eCRUDMode.AddMode)))
        loUser.CEND_DATE = "20241231"
        ' The add succeeds once the dates are in order; a second add of the same user then fails.
        loCls.R_Save(loUser, eCRUDMode.AddMode)
        Assert.Contains("already assigned", Message(Sub() loCls.R_Save(loUser, eCRUDMode.AddMode)))
        loUser.LTIME_LIMITATION = False
        ' The edit switches the time limit off, which R_GetRecord confirms below.
        loCls.R_Save(loUser, eCRUDMode.EditMode)

        ' Users of the property come in id order.
        Assert.Equal({"admin", "tapprover"}, loCls.GetList_BPM_PROPERTY_USER("P002").Select(Function(x) x.CUSER_ID))
        Assert.False(loCls.R_GetRecord(loUser).LTIME_LIMITATION)
        Assert.Contains("tapprover", loCls.GetCmbUser("P002").Select(Function(x) x.CCODE))
        Assert.Contains("Approver", loCls.GetAllUserforLinQ().Select(Function(x) x.CNAME))
        loCls.R_Delete(loUser)
        Assert.Equal({"admin"}, loCls.GetList_BPM_PROPERTY_USER("P002").Select(Function(x) x.CUSER_ID))
    End Sub

    <Fact>
    Public Sub TenantIsSavedWithItsUnitsAndDeleteIsBlockedByOpenTransactions()
        Dim loCls As New BPM00200CLS()
        ' The apostrophe checks that the name is saved and read back whole.
        Dim loTenant As New BPM00200DTO With {.CPROPERTY_ID = "P001", .CTENANT_ID = "T100", .CTENANT_NAME = "Tenant O'Neil", .CUSER_ID = "admin"}
        loTenant.OTENANT_PROPERTY_LIST.Add(New BPM00200Common.BPM00200StreamDTO With {.CPROPERTY_ID = "P001", .CTENANT_ID = "T100", .CBUILDING_NAME = "A", .CUNIT_ID = "U1"})
        loTenant.OTENANT_PROPERTY_LIST.Add(New BPM00200Common.BPM00200StreamDTO With {.CPROPERTY_ID = "P001", .CTENANT_ID = "T100", .CBUILDING_NAME = "A", .CUNIT_ID = "U2"})
        loCls.R_Save(loTenant, eCRUDMode.AddMode)
        Assert.Equal("Tenant Id already exists for this property", Message(Sub() loCls.R_Save(loTenant, eCRUDMode.AddMode)))
        loTenant.OTENANT_PROPERTY_LIST.RemoveAt(1)
        ' The edit is sent with only U1 left, and afterwards only U1 is listed, so an edit
        ' replaces the tenant's unit list.
        loCls.R_Save(loTenant, eCRUDMode.EditMode)

        Assert.Equal({"P001"}, loCls.GetCmbProperty(New BPM00200DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin"}).Select(Function(x) x.CCODE).Take(1))
        Assert.Equal("Tenant O'Neil", loCls.GetTenantList("P001").Single(Function(x) x.CTENANT_ID = "T100").CTENANT_NAME)
        Assert.Equal({"U1"}, loCls.GetTenantPropertyList("P001", "T100").Select(Function(x) x.CUNIT_ID))
        ' The property name is filled in from the property row.
        Assert.Equal("Green Tower", loCls.R_GetRecord(loTenant).CPROPERTY_NAME)

        ' A transaction with status '05' blocks the delete; after it is changed to '10' the delete
        ' goes through.
        Execute("INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CTENANT_ID, CTRANSACTION_STATUS) VALUES ('P001', '110010', 'R1', 'T100', '05')")
        Assert.Equal("Tenant has open transactions and cannot be deleted", Message(Sub() loCls.R_Delete(loTenant)))
        Execute("UPDATE BPT_TRANSACTION_HD SET CTRANSACTION_STATUS = '10' WHERE CTENANT_ID = 'T100'")
        loCls.R_Delete(loTenant)
        ' Deleting the tenant removes its units too.
        Assert.Empty(loCls.GetTenantPropertyList("P001", "T100"))
    End Sub

    <Fact>
    Public Sub TenantWithABraceInItsNameIsDeleted()
        Dim loCls As New BPM00200CLS()
        ' A brace in the name must not stop the delete.
        Dim loTenant As New BPM00200DTO With {.CPROPERTY_ID = "P001", .CTENANT_ID = "T101", .CTENANT_NAME = "Tenant {A}", .CUSER_ID = "admin"}
        loCls.R_Save(loTenant, eCRUDMode.AddMode)
        loCls.R_Delete(loTenant)
        Assert.DoesNotContain("T101", loCls.GetTenantList("P001").Select(Function(x) x.CTENANT_ID))
    End Sub

    <Fact>
    Public Sub TenantDocumentIsUploadedOncePerType()
        Dim loCls As New BPM00200CLS()
        ' The property, tenant, document type and file bytes all travel as user parameters.
        Dim loPar As New R_AttachFilePar With {.Key = New R_UploadAndProcessKey With {.COMPANY_ID = "RCD", .USER_ID = "admin", .KEY_GUID = "TGUID1"},
                                               .File = New R_File With {.FileExtension = ".pdf"},
                                               .UserParameters = New List(Of R_KeyValue) From {
                                                   New R_KeyValue With {.Key = "CPROPERTY_ID", .Value = "P001"}, New R_KeyValue With {.Key = "CTENANT_ID", .Value = "T200"},
                                                   New R_KeyValue With {.Key = "CDOCUMENT_TYPE", .Value = "KTP"}, New R_KeyValue With {.Key = "AttachFile", .Value = New Byte() {1, 2, 3}}}}
        loCls.R_AttachFile(loPar)
        Dim loDoc = loCls.GetTenantDocList("P001", "T200").Single()
        ' The uploaded bytes are read back from OFILE_NAME.
        Assert.Equal({"KTP", "1,2,3"}, {loDoc.CDOCUMENT_TYPE, String.Join(",", loDoc.OFILE_NAME)})
        ' A second upload of the same type for the same tenant is refused.
        Assert.Equal("A document of this type already exists for this tenant", Message(Sub() loCls.R_AttachFile(loPar)))
    End Sub

    <Fact>
    Public Sub TermsOfATransactionCodeAreEdited()
        Dim loCls As New BPM00300CLS()
        Assert.Equal({"P001"}, loCls.GetCmbProperty(New BPM00300DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin"}).Select(Function(x) x.CCODE).Take(1))
        Assert.Equal({"110010", "110020", "110040"}, loCls.GetTransactionList("P001").Select(Function(x) x.CTRANSACTION_CODE))
        Dim loTerms = loCls.R_GetRecord(New BPM00300DTO With {.CPROPERTY_ID = "P001", .CTRANSACTION_CODE = "110040"})
        ' Empty terms are read as an empty string, not Nothing.
        Assert.Equal({"Overtime Request", ""}, {loTerms.CTRANSACTION_NAME, loTerms.CTERM_CONDITION})

        loTerms.CTERM_CONDITION = "No work after 22:00"
        loTerms.LEDITABLE_ON_TRX = True
        loTerms.CUSER_ID = "admin"
        loCls.R_Save(loTerms, eCRUDMode.EditMode)
        loTerms = loCls.R_GetRecord(loTerms)
        Assert.Equal("No work after 22:00", loTerms.CTERM_CONDITION)
        Assert.True(loTerms.LEDITABLE_ON_TRX)
        ' A code with no transaction for the property is refused.
        Assert.Contains("not defined for this property", Message(Sub() loCls.R_Save(New BPM00300DTO With {.CPROPERTY_ID = "P001", .CTRANSACTION_CODE = "999999"}, eCRUDMode.EditMode)))
    End Sub

    <Fact>
    Public Sub ApprovalSettingsAndApproversAreMaintained()
        Dim loCls As New BPM00500CLS()
        Dim loSetting = loCls.R_GetRecord(New BPM00500DTO With {.CCOMPANY_ID = "RCD", .CAPPROVAL_CODE = "BP00300"})
        ' Option 0 from the constructor shows as "No Approval"; after option 2 is saved it shows
        ' as "All Approvers".
        Assert.Equal({"Property Activation", "No Approval"}, {loSetting.CAPPROVAL_NAME, loSetting.CAPPROVAL_OPTION_NAME})
        loSetting.IAPPROVAL_OPTION = 2
        loSetting.CUSER_ID = "admin"
        loCls.R_Save(loSetting, eCRUDMode.UpdateMode)
        Assert.Equal("All Approvers", loCls.GetActivityApprovalList("RCD").Single(Function(x) x.CAPPROVAL_CODE = "BP00300").CAPPROVAL_OPTION_NAME)
        Assert.Equal(3, loCls.GetCmbApprovalList("RCD").Count)

        Dim loApprovers As New BPM00110CLS()
        Dim loApprover As New BPM00110DTO With {.CCOMPANY_ID = "RCD", .CAPPROVAL_CODE = "BP00300", .CAPPROVAL_USER = "tapprover", .CUSER_ID = "admin"}
        loApprovers.R_Save(loApprover, eCRUDMode.AddMode)
        ' Adding the same approver twice is refused.
        Assert.Contains("already assigned", Message(Sub() loApprovers.R_Save(loApprover, eCRUDMode.AddMode)))
        Assert.Equal("Approver", loApprovers.R_GetRecord(loApprover).CUSER_NAME)
        Assert.Equal("Approver", loApprovers.getUserDetailById(loApprover).CUSER_NAME)
        Assert.Equal({"tapprover"}, loCls.GetActivityApprovalUserList("RCD", "BP00300").Select(Function(x) x.CAPPROVAL_USER))
        ' After tapprover is added, the list of users still open to assignment holds admin alone.
        Assert.Equal({"admin"}, loCls.GetMultipleAssignmentList("RCD", "BP00300").Select(Function(x) x.CAPPROVAL_USER))

        ' The batch adds each serialized row with LSELECTED 1 as an approver of BP00300, here
        ' admin.
        loCls.R_BatchProcess(New R_BatchProcessPar With {.Key = New R_UploadAndProcessKey With {.COMPANY_ID = "RCD", .USER_ID = "admin", .KEY_GUID = "TBATCH1"},
            .BigObject = R_Utility.Serialize(New List(Of BPM00500Common.BPM00111CommonDTO) From {New BPM00500Common.BPM00111CommonDTO With {.LSELECTED = 1, .CAPPROVAL_USER = "admin"}}),
            .UserParameters = New List(Of R_KeyValue) From {New R_KeyValue With {.Key = "cCompanyId", .Value = "RCD"},
                New R_KeyValue With {.Key = "cApprovalCode", .Value = "BP00300"}, New R_KeyValue With {.Key = "cUserId", .Value = "admin"}}})
        ' Sorted before comparing, since the list's order after the batch is not what this checks.
        Assert.Equal({"admin", "tapprover"}, loCls.GetActivityApprovalUserList("RCD", "BP00300").Select(Function(x) x.CAPPROVAL_USER).OrderBy(Function(x) x))
        loApprovers.R_Delete(loApprover)
        ' Deleting tapprover leaves the approver the batch added.
        Assert.Equal({"admin"}, loCls.GetActivityApprovalUserList("RCD", "BP00300").Select(Function(x) x.CAPPROVAL_USER))
    End Sub
End Class
