Imports R_BackEnd

''' <summary>
''' Tests of the SAM-C dialogs through their back classes on the loaded database (company RCD, user
''' admin): approval authorisation, my profile, company platforms, and SAM01200's batches and
''' assignments. Test rows use the company ZSC, users zsc*, approval codes ZAP* and type ZPT.
''' </summary>
<Collection("SAMCBack")>
Public Class DialogBackTests
    Implements IDisposable

    ''' <summary>
    ''' Cleanup runs first so that rows left by a run that stopped before Dispose are gone before
    ''' the inserts. The rows set up here give ZSC the SMTP id that getSMTP is later expected to
    ''' return. They also make zsc1 the one user assigned to ZSC while zsc2 exists without an
    ''' assignment, which the LEXIST and count assertions of the assignment test depend on.
    ''' </summary>
    Public Sub New()
        Cleanup()
        Exec("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID) VALUES ('ZSC', 'SAM-C test', 'SMTP01')")
        Exec("INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CEMAIL_ADDRESS) VALUES ('zsc1', 'Old name', 'zsc1@example.com'), ('zsc2', 'Second', 'zsc2@example.com')")
        Exec("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('ZSC', 'zsc1', 'ADMIN')")
    End Sub

    ''' <summary>
    ''' xunit builds a new instance for each test, so this runs after every test and each test ends
    ''' with the ZSC rows removed again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    ''' <summary>
    ''' Each statement is limited to the test prefixes (company ZSC, users zsc*, type ZPT, outbox
    ''' ids ZSC*) or to the upload user zsctest that Batch uses.
    ''' </summary>
    Private Shared Sub Cleanup()
        ' The outbox row is matched by its id prefix rather than by company, and the three upload
        ' tables by the user zsctest alone, since their rows carry each run's fresh GUID.
        For Each lcQuery In {"DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'ZSC'", "DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'ZSC' OR CUSER_ID LIKE 'zsc%'",
                             "DELETE FROM SAM_USER WHERE CUSER_ID LIKE 'zsc%'", "DELETE FROM GSM_ACTIVITY_APPROVAL WHERE CCOMPANY_ID = 'ZSC'",
                             "DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = 'ZSC'", "DELETE FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = 'ZSC'",
                             "DELETE FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE = 'ZPT'", "DELETE FROM GST_EMAIL_OUTBOX WHERE CEMAIL_ID LIKE 'ZSC%'",
                             "DELETE FROM GST_UPLOAD_ERROR_STATUS WHERE CUSER_ID = 'zsctest'", "DELETE FROM GST_UPLOAD_PROCESS_STATUS WHERE CUSER_ID = 'zsctest'",
                             "DELETE FROM GST_SPLIT_UPLOAD WHERE CUSER_ID = 'zsctest'"}
            Exec(lcQuery)
        Next
    End Sub

    ''' <summary>
    ''' Each call opens a fresh R_Db, so no transaction is shared between calls.
    ''' </summary>
    Private Shared Sub Exec(pcQuery As String)
        Call New R_Db().SqlExecNonQuery(pcQuery)
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row; a query that yields no row makes Rows(0) throw,
    ''' so callers ask for counts or for rows they know exist.
    ''' </summary>
    Private Shared Function Scalar(pcQuery As String) As Object
        Return New R_Db().SqlExecQuery(pcQuery).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Uploads the rows as the client does (one chunk) and runs the batch class by its name.
    ''' </summary>
    Private Shared Function Batch(pcClassName As String, poRows As Object) As R_UploadAndProcessKey
        ' A new GUID per call keeps each batch's upload, status and error rows apart, and the
        ' caller uses the returned KEY_GUID to pick out its own error rows.
        Dim loKey As New R_UploadAndProcessKey With {.COMPANY_ID = "ZSC", .USER_ID = "zsctest", .KEY_GUID = Guid.NewGuid().ToString("N")}
        ' The whole list is serialised as a single chunk numbered 1, so no joining of several
        ' chunks takes place.
        R_ProcessAndUploadBack.R_UploadData(New R_UploadData With {.Key = loKey, .SEQ_NO = 1, .DATA = R_Utility.Serialize(poRows)})
        ' The tests read the database straight after this returns, so they rely on R_ProcessData
        ' having run the batch to its end by then. ClassName picks the back class that processes
        ' the rows, and no user parameters are passed.
        R_ProcessAndUploadBack.R_ProcessData(New R_UploadCommand With {.Key = loKey, .UploadType = eUploadType.BatchProcess, .ClassName = pcClassName,
                                                                       .UserParameters = New List(Of R_KeyValue)})
        Return loKey
    End Function

    <Fact>
    Public Sub Approval_ChecksCodeRightAndTypedUser()
        Dim loCls As New GST01100Back.GST01100Cls()
        ' ZAP0 is stored with approval option 0 and ZAP1 with option 1; only ZAP1 gets a listed
        ' approver, zsc2.
        Exec("INSERT INTO GSM_ACTIVITY_APPROVAL (CCOMPANY_ID, CAPPROVAL_CODE, IAPPROVAL_OPTION) VALUES ('ZSC', 'ZAP0', 0), ('ZSC', 'ZAP1', 1)")
        Exec("INSERT INTO GSX_ACTAPPV_USER (CCOMPANY_ID, CAPPROVAL_CODE, CAPPROVAL_USER) VALUES ('ZSC', 'ZAP1', 'zsc2')")
        ' Builds the DTO with the same user as both login and approval user, so each call below
        ' stands for that user giving the approval.
        Dim loPar = Function(pcCode As String, pcUser As String) New GST01100Back.GST01100DTO With {.cCompanyId = "ZSC", .cApprovalCode = pcCode, .cLoginId = pcUser, .cApprovalUser = pcUser}

        ' As asserted, CheckApprovalUser finds nothing for an unknown code and a record for a
        ' known one. CheckUserRight accepts and returns any user under option 0, but under option
        ' 1 only the listed zsc2. Validation returns 1 only for zsc2 on ZAP1, so an unlisted user
        ' and a code with option 0 both give 0.
        Assert.Null(loCls.CheckApprovalUser(loPar("ZNONE", "zsc1")))
        Assert.NotNull(loCls.CheckApprovalUser(loPar("ZAP1", "zsc1")))
        Assert.Equal("zsc1", loCls.CheckUserRight(loPar("ZAP0", "zsc1")).cApprovalUser)
        Assert.Null(loCls.CheckUserRight(loPar("ZAP1", "zsc1")))
        Assert.Equal("zsc2", loCls.CheckUserRight(loPar("ZAP1", "zsc2")).cApprovalUser)
        Assert.Equal(1, loCls.Validation(loPar("ZAP1", "zsc2")))
        Assert.Equal(0, loCls.Validation(loPar("ZAP1", "zsc1")))
        Assert.Equal(0, loCls.Validation(loPar("ZAP0", "zsc2")))
    End Sub

    <Fact>
    Public Sub MyProfile_GetAndEditOwnProfile()
        Dim loCls As New MyProfileBack.MyProfileCls()
        ' The record is keyed by user id alone; the loaded name checks the read before anything is
        ' changed.
        Dim loRec As MyProfileBack.MyProfileDTO = loCls.R_GetRecord(New MyProfileBack.MyProfileDTO With {.CUSER_ID = "zsc1"})

        Assert.Equal("Old name", loRec.CUSER_NAME)
        loRec.CUSER_NAME = "New name"
        loRec.CEMAIL_ADDRESS = "new@example.com"
        ' CUSER_LOGIN and DDATE are the editing user and time sent with the save; the last
        ' assertion shows that the stored DUPDATE_DATE is this DDATE text and not the server's
        ' clock.
        loRec.CCULTURE_ID = "id"
        loRec.CUSER_LOGIN = "zsc1"
        loRec.DDATE = "2024-03-01 10:00:00"
        loCls.R_Save(loRec, eCRUDMode.EditMode)
        Dim loRead = loCls.R_GetRecord(New MyProfileBack.MyProfileDTO With {.CUSER_ID = "zsc1"})
        ' Re-reading through a fresh key DTO proves the three fields were written to the table,
        ' not only kept on loRec.
        Assert.Equal({"New name", "new@example.com", "id"}, {loRead.CUSER_NAME, loRead.CEMAIL_ADDRESS, loRead.CCULTURE_ID})
        Assert.Equal(New Date(2024, 3, 1, 10, 0, 0), CDate(Scalar("SELECT DUPDATE_DATE FROM SAM_USER WHERE CUSER_ID = 'zsc1'")))
    End Sub

    <Fact>
    Public Sub CompanyPlatform_AddEditListDelete_RefusesDuplicateType()
        Dim loCls As New SAM01000Back.SAM01000PlatformCls()
        ' The type row must exist for R_GetRecord to return its name with the platform, as the
        ' name assertion below checks.
        Exec("INSERT INTO SAB_PLATFORM_TYPE (CPLATFORM_TYPE, CPLATFORM_TYPE_NAME) VALUES ('ZPT', 'Test type')")
        Dim loRec As New SAM01000Back.PlatformDTO With {.CCOMPANY_ID = "ZSC", .CPLATFORM_TYPE = "ZPT", .CPLATFORM_ID = "P1", .CASSEMBLY_NAME = "A.dll", .CUSER_ID = "zsc1", .CDATENOW = "2024-03-01 10:00:00"}

        loCls.R_Save(loRec, eCRUDMode.AddMode)
        ' A second add of the same record must throw; the same DTO is then reused for the edit.
        Assert.ThrowsAny(Of Exception)(Sub() loCls.R_Save(loRec, eCRUDMode.AddMode))
        loRec.CASSEMBLY_NAME = "B.dll"
        loRec.LVERIFICATION_SERVICE = True
        loCls.R_Save(loRec, eCRUDMode.EditMode)
        ' Company and type alone locate the record; CPLATFORM_ID is not given.
        Dim loRead = loCls.R_GetRecord(New SAM01000Back.PlatformDTO With {.CCOMPANY_ID = "ZSC", .CPLATFORM_TYPE = "ZPT"})
        Assert.Equal({"B.dll", "Test type"}, {loRead.CASSEMBLY_NAME, loRead.CPLATFORM_TYPE_NAME})
        Assert.True(loRead.LVERIFICATION_SERVICE)
        ' Single fails on zero or several rows, so the list must hold exactly the one ZSC
        ' platform.
        Assert.Equal("P1", loCls.GetPlatformList("ZSC").Single().CPLATFORM_ID)
        loCls.R_Delete(loRec)
        Assert.Empty(loCls.GetPlatformList("ZSC"))
    End Sub

    <Fact>
    Public Sub MultipleUser_BatchCreatesOverwritesAndMailsPasswords()
        ' The body holds the placeholder {2}; the batch is expected to put the generated password
        ' in its place, so the text after the fixed prefix is that password.
        Exec("INSERT INTO GST_EMAIL_OUTBOX (CEMAIL_ID, CCOMPANY_ID, CEMAIL_BODY) VALUES ('ZSC1', 'ZSC', 'Password : {2}')")
        ' Three rows, numbered 1 to 3 in upload order: a new user with a mail id, the existing
        ' zsc2 with a new name, and zsc4 with no e-mail address.
        Dim loRows As New List(Of SAM01200Common.BatchUserDTO) From {
            New SAM01200Common.BatchUserDTO With {.CUSER_ID = "zsc3", .CUSER_NAME = "Third", .CEMAIL_ADDRESS = "zsc3@example.com", .CCULTURE_ID = "en", .CEMAIL_ID = "ZSC1"},
            New SAM01200Common.BatchUserDTO With {.CUSER_ID = "zsc2", .CUSER_NAME = "Second new", .CEMAIL_ADDRESS = "zsc2@example.com"},
            New SAM01200Common.BatchUserDTO With {.CUSER_ID = "zsc4", .CUSER_NAME = "No mail"}}

        Dim loKey = Batch("SAM01200Back.MultipleUserCls", loRows)

        Dim lcBody As String = CStr(Scalar("SELECT CEMAIL_BODY FROM GST_EMAIL_OUTBOX WHERE CEMAIL_ID = 'ZSC1'"))
        ' Worked case: the prefix "Password : " has 11 characters, so Substring(11) leaves just
        ' the substituted password.
        Dim lcPassword As String = lcBody.Substring("Password : ".Length)
        Assert.DoesNotContain("{2}", lcBody)
        ' The stored hash must equal HashPassword of the mailed text with the user id as second
        ' argument, so the mailed password is the one stored.
        Assert.Equal(R_Utility.HashPassword(lcPassword, "zsc3"), Scalar("SELECT CPWD FROM SAM_USER WHERE CUSER_ID = 'zsc3'"))
        Assert.Equal("Second new", Scalar("SELECT CUSER_NAME FROM SAM_USER WHERE CUSER_ID = 'zsc2'"))
        ' Both the new user and the overwritten user end up assigned to ZSC.
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(1) FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'ZSC' AND CUSER_ID IN ('zsc2', 'zsc3')")))
        ' The failing row is not created at all; its error row is found by this batch's GUID and
        ' ISEQ_NO 3, the row's position in the list.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM SAM_USER WHERE CUSER_ID = 'zsc4'")))
        Assert.Contains("required", CStr(Scalar("SELECT CERROR_MESSAGE FROM GST_UPLOAD_ERROR_STATUS WHERE CKEY_GUID = '" & loKey.KEY_GUID & "' AND ISEQ_NO = 3")))
    End Sub

    <Fact>
    Public Sub RapidAssignment_ListCountAndBatchAssignsAndUnassigns()
        Dim loCls As New SAM01200Back.SAM01200Cls()
        ' Before any change zsc1 is listed as assigned and zsc2 as not, from the constructor's
        ' rows; the count is 1 for the same reason.
        Dim loList = loCls.GetAssignmentUserList("ZSC")

        Assert.True(loList.Single(Function(x) x.CUSER_ID = "zsc1").LEXIST)
        Assert.False(loList.Single(Function(x) x.CUSER_ID = "zsc2").LEXIST)
        Assert.Equal(1, loCls.GetUserCompanyCount("ZSC"))
        Assert.Equal("SMTP01", loCls.getSMTP("ZSC"))
        ' A row with LEXIST True and LSELECTED False is unassigned, and one with LEXIST False and
        ' LSELECTED True is assigned, so the batch swaps the two users.
        Batch("SAM01200Back.RapidAssignmentCls", New List(Of SAM01200Common.BatchAssignmentDTO) From {
            New SAM01200Common.BatchAssignmentDTO With {.CUSER_ID = "zsc1", .LEXIST = True, .LSELECTED = False},
            New SAM01200Common.BatchAssignmentDTO With {.CUSER_ID = "zsc2", .LEXIST = False, .LSELECTED = True}})
        ' Only zsc2 remains assigned afterwards.
        Assert.Equal({"zsc2"}, loCls.GetAssignmentUserList("ZSC").Where(Function(x) x.LEXIST).Select(Function(x) x.CUSER_ID).ToArray())
    End Sub

    <Fact>
    Public Sub UserCompanyAndMenu_AddEditDelete()
        Dim loCompany As New SAM01200Back.UserCompanyCls()
        Dim loMenu As New SAM01200Back.UserMenuCls()
        ' CUSER_LOGIN and DDATE are the editing user and the time stamp passed with each save.
        Dim loRec As New SAM01200Back.UserCompanyDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2", .IUSER_LEVEL = 2, .CUSER_LOGIN = "zsc1", .DDATE = "2024-03-01 10:00:00"}

        loCompany.R_Save(loRec, eCRUDMode.AddMode)
        ' A second add of the same company and user must throw.
        Assert.ThrowsAny(Of Exception)(Sub() loCompany.R_Save(loRec, eCRUDMode.AddMode))
        loRec.LTIME_LIMITATION = True
        loRec.DEND_DATE = New Date(2025, 1, 31)
        loCompany.R_Save(loRec, eCRUDMode.EditMode)
        ' The DTO itself serves as the key; the company and user names come from the constructor's
        ' rows in SAM_COMPANIES and SAM_USER.
        Dim loRead = loCompany.R_GetRecord(loRec)
        Assert.Equal({"SAM-C test", "Second"}, {loRead.CCOMPANY_NAME, loRead.CUSER_NAME})
        Assert.Equal(New Date(2025, 1, 31), loRead.DEND_DATE.Value)
        ' An edit that names RCD as the source company with an empty menu id leaves zsc2 without a
        ' menu record in ZSC, as the Null read below shows.
        loMenu.R_Save(New SAM01200Back.UserMenuDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2", .CCOMPANY_ID_FROM = "RCD", .CMENU_ID = "", .DDATE = ""}, eCRUDMode.EditMode)
        Assert.Null(loMenu.R_GetRecord(New SAM01200Back.UserMenuDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2"}))
        ' An add with menu ADMIN creates the record; the delete that follows removes it again.
        loMenu.R_Save(New SAM01200Back.UserMenuDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2", .CMENU_ID = "ADMIN", .DDATE = ""}, eCRUDMode.AddMode)
        Assert.Equal("ADMIN", loMenu.R_GetRecord(New SAM01200Back.UserMenuDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2"}).CMENU_ID)
        loMenu.R_Delete(New SAM01200Back.UserMenuDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2"})
        Assert.Null(loMenu.R_GetRecord(New SAM01200Back.UserMenuDTO With {.CCOMPANY_ID = "ZSC", .CUSER_ID = "zsc2"}))
        ' The company assignment is removed last, after its menu record.
        loCompany.R_Delete(loRec)
        Assert.Null(loCompany.R_GetRecord(loRec))
    End Sub
End Class
