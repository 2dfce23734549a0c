Imports System.ServiceModel
Imports R_Common
Imports Xunit

''' <summary>
''' The framework services through the host over HTTP: login, token and licence checks of the
''' request inspector, locking, upload with a batch plug-in, the e-mail outbox, templates and the
''' program list, and the record operations of R_IServicebase(Of T) under the actions the fronts send.
''' </summary>
Public Class FrameworkTests
    Implements IClassFixture(Of HostFixture)

    ''' <summary>
    ''' xUnit creates one HostFixture before the first test of this class and shares it, with its
    ''' host, across all the class's tests.
    ''' </summary>
    Private ReadOnly _Host As HostFixture

    Public Sub New(poHost As HostFixture)
        _Host = poHost
    End Sub

    <Fact>
    Public Sub Login_IssuesTokenAndCountsFailedAttempts()
        ' The proxy talks to the host service at that path. SetSession sets the company and token
        ' the following calls carry; here the token is empty because none exists before logon.
        Dim loSvc = _Host.Client(Of IR_SecurityPolicyService)("R_SecurityPolicyService.svc")
        HostFixture.SetSession(HostFixture.LICENSED, "")
        Dim loPolicy = loSvc.Svc_R_GetSecurityPolicy(New R_SecurityPolicyDTO With {.cCompanyId = HostFixture.LICENSED, .cUserId = "admin"})

        Assert.True(loPolicy.lChooseCompanyAtLoginPage)
        ' The password is hashed with the user id before it is sent. A wrong one returns False and
        ' raises admin's failure count to 1, which assumes the count starts at zero.
        Assert.False(loSvc.Svc_R_SecurityPolicyLogon(loPolicy, R_Utility.HashPassword("wrong", "admin")))
        Assert.Equal(1, CInt(HostFixture.Scalar("SELECT IFAILED_LOGIN FROM SAM_USER WHERE CUSER_ID = 'admin'")))
        ' A successful logon stores an access token in the server context and resets the failure
        ' count to 0.
        Assert.True(loSvc.Svc_R_SecurityPolicyLogon(loPolicy, R_Utility.HashPassword("admin123", "admin")))
        Assert.NotEmpty(CStr(R_Context._GetServerContext("ACCESS_TOKEN")))
        Assert.Equal(0, CInt(HostFixture.Scalar("SELECT IFAILED_LOGIN FROM SAM_USER WHERE CUSER_ID = 'admin'")))
    End Sub

    <Fact>
    Public Sub Login_LocksTheAccountAtTheThreshold()
        Dim loSvc = _Host.Client(Of IR_SecurityPolicyService)("R_SecurityPolicyService.svc")
        Dim loUser As New R_SecurityPolicyDTO With {.cCompanyId = HostFixture.LICENSED, .cUserId = "tstlock"}
        ' The counter is set to 4, so the one wrong attempt that follows makes 5 failures. After
        ' that even the correct password is refused with a fault that mentions "locked".
        HostFixture.Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 4 WHERE CUSER_ID = 'tstlock'")

        Assert.False(loSvc.Svc_R_SecurityPolicyLogon(loUser, R_Utility.HashPassword("wrong", "tstlock")))
        Dim loEx = Assert.ThrowsAny(Of FaultException)(Function() loSvc.Svc_R_SecurityPolicyLogon(loUser, R_Utility.HashPassword("secret1", "tstlock")))
        Assert.Contains("locked", loEx.Message)
        ' A locked user is refused by the login validation as well, even when the company is empty
        ' and the parameter is a default one.
        Assert.ThrowsAny(Of FaultException)(Sub() loSvc.Svc_R_LoginValidation(New R_SecurityPolicyParameterDTO, "", "tstlock", "wrong"))
    End Sub

    <Fact>
    Public Sub Token_IsRequiredAndChecked()
        Dim loSvc = _Host.Client(Of IR_LockingService)("R_LockingService.svc")
        Dim loKey As New R_UnlockPar With {.Table_Name = "TEST_TABLE", .Key_Value = "K0"}

        ' A malformed token is rejected with a fault before the locking service answers. A token
        ' from a real logon is then accepted.
        HostFixture.SetSession(HostFixture.LICENSED, "not a token")
        Assert.ThrowsAny(Of FaultException)(Function() loSvc.Svc_R_GetLockBy(loKey))
        HostFixture.SetSession(HostFixture.LICENSED, _Host.Login(HostFixture.LICENSED))
        Assert.True(loSvc.Svc_R_GetLockBy(loKey).IsSuccess)
    End Sub

    <Fact>
    Public Sub Licence_RefusesACompanyWithoutLicenceRow()
        Dim loSvc = _Host.Client(Of IR_MailMergeService)("R_MailMergeService.svc")
        ' The token comes from a logon to the licensed company. Sending it with the unlicensed
        ' company shows that the licence check follows the session's company, not the token.
        Dim lcToken = _Host.Login(HostFixture.LICENSED)
        Dim loPar As New R_MailMergePar With {.CCOMPANY_ID = HostFixture.LICENSED, .CPROGRAM_ID = "SAM01400", .CTEMPLATE_ID = "LETTER"}

        HostFixture.SetSession(HostFixture.UNLICENSED, lcToken)
        ' Here the licence refusal arrives as a fault, unlike the activation check below, which
        ' returns it in its result.
        Assert.Contains("License not found", Assert.ThrowsAny(Of FaultException)(Function() loSvc.Svc_R_LoadMailMergeTemplateList(loPar)).Message)
        HostFixture.SetSession(HostFixture.LICENSED, lcToken)
        Assert.Equal("Letter", loSvc.Svc_R_LoadMailMergeTemplateList(loPar).Single().CTEMPLATE_NAME)
        Assert.Equal(New Byte() {1, 2, 3}, loSvc.R_LoadMailMergeDoc(loPar))
        ' The licensed calls leave a seat row in SAT_LOCKING for company TST and user admin, and
        ' the test checks its computer id.
        Assert.Equal("TESTPC", HostFixture.Scalar("SELECT CCOMPUTER_ID FROM SAT_LOCKING WHERE CCOMPANY_ID = 'TST' AND CUSER_ID = 'admin'"))
    End Sub

    <Fact>
    Public Sub Pivot_SavesLoadsAndDeletesAUserTemplate()
        Dim loSvc = _Host.Client(Of IR_PivotService)("R_PivotService.svc")
        Dim loPar As New R_PivotPar With {.CCOMPANY_ID = HostFixture.LICENSED, .CUSER_ID = "admin", .CPROGRAM_ID = "SAM01400",
                                          .CTEMPLATE_ID = "MINE", .CBY = "admin", .OTEMPLATE_DATA = New Byte() {7}}
        HostFixture.SetSession(HostFixture.LICENSED, _Host.Login(HostFixture.LICENSED))

        ' A second ADD with the same company, user, program and template is refused with a fault.
        ' After the delete, loading the template returns Nothing.
        loSvc.Svc_R_SavePivotTemplate(loPar, "ADD")
        Assert.Equal(New Byte() {7}, loSvc.Svc_R_LoadPivotTemplate(loPar).OTEMPLATE_DATA)
        Assert.ThrowsAny(Of FaultException)(Sub() loSvc.Svc_R_SavePivotTemplate(loPar, "ADD"))
        loSvc.Svc_R_DeletePivotTemplate(loPar)
        Assert.Null(loSvc.Svc_R_LoadPivotTemplate(loPar))
    End Sub

    <Fact>
    Public Sub LicenseActivation_ChecksTheCompanysLicenceRow()
        Dim loSvc = _Host.Client(Of IR_LicenseActivationService)("R_LicenseActivationService.svc")
        HostFixture.SetSession(HostFixture.UNLICENSED, "")

        ' A missing licence row is reported in the returned result, with IsSuccess False and the
        ' description set, rather than as a fault.
        Dim loRtn = loSvc.Svc_R_CheckLicense(New R_LicenseActivationDTO With {.CCOMPANY_ID = HostFixture.UNLICENSED, .CAPPLICATION_ID = "BS"})
        Assert.False(loRtn.IsSuccess)
        Assert.Equal("License not found", loRtn.ERROR_DESC)
        Assert.True(loSvc.Svc_R_CheckLicense(New R_LicenseActivationDTO With {.CCOMPANY_ID = HostFixture.LICENSED, .CAPPLICATION_ID = "BS"}).IsSuccess)
    End Sub

    <Fact>
    Public Sub Lock_RefusesASecondUser()
        Dim loSvc = _Host.Client(Of IR_LockingService)("R_LockingService.svc")
        Dim loLock As New R_LockPar With {.Company_Id = HostFixture.LICENSED, .User_Id = "admin", .Program_Id = "SAM01400", .Table_Name = "TEST_TABLE", .Key_Value = "K1"}
        HostFixture.SetSession(HostFixture.LICENSED, _Host.Login(HostFixture.LICENSED))

        ' A lock on table and key is granted to admin. The same key requested by another user is
        ' refused, and the result names admin as the holder.
        Assert.True(loSvc.Svc_R_Lock(loLock).IsSuccess)
        loLock.User_Id = "other"
        Dim loRtn = loSvc.Svc_R_Lock(loLock)
        Assert.False(loRtn.IsSuccess)
        Assert.Equal("admin", loRtn.LockBy)
        ' Only once admin unlocks does LockBy return the empty string for that key.
        loSvc.Svc_R_Unlock(New R_UnlockPar With {.Company_Id = HostFixture.LICENSED, .User_Id = "admin", .Program_Id = "SAM01400", .Table_Name = "TEST_TABLE", .Key_Value = "K1"})
        Assert.Equal("", loSvc.Svc_R_GetLockBy(New R_UnlockPar With {.Table_Name = "TEST_TABLE", .Key_Value = "K1"}).LockBy)
    End Sub

    <Fact>
    Public Sub Upload_BatchProcessRunsTheNamedClass()
        Dim loSvc = _Host.Client(Of IR_ProcessAndUploadService)("R_ProcessAndUploadService.svc")
        ' A fresh GUID keys the uploaded parts, so they cannot mix with parts from other runs.
        Dim loKey As New R_UploadAndProcessKey With {.COMPANY_ID = HostFixture.LICENSED, .USER_ID = "admin", .KEY_GUID = Guid.NewGuid().ToString("N")}
        Dim loBytes = R_Utility.Serialize(New List(Of String) From {"a", "b", "c"})
        HostFixture.SetSession(HostFixture.LICENSED, "")

        ' The serialized bytes are sent in 100-byte parts numbered from 1. For example, 250 bytes
        ' go as parts 1, 2 and 3 starting at offsets 0, 100 and 200, and the last part holds 50
        ' bytes.
        For i As Integer = 0 To loBytes.Length - 1 Step 100
            loSvc.Svc_R_UploadData(New R_UploadData With {.Key = loKey, .SEQ_NO = i \ 100 + 1, .DATA = loBytes.Skip(i).Take(100).ToArray()})
        Next
        ' BatchProcess hands the joined upload to the class named in ClassName, resolved by that
        ' name at run time.
        loSvc.Svc_R_ProcessData(New R_UploadCommand With {.Key = loKey, .UploadType = eUploadType.BatchProcess, .ClassName = "Framework.Tests.UploadBatch"})

        ' lFinish 1 marks the run as finished. The status reads "a|b|c", matching the three
        ' uploaded items.
        Dim loStatus = loSvc.Svc_R_MonitoringProcess(loKey)
        Assert.Equal(1, loStatus.lFinish)
        Assert.Equal("a|b|c", loStatus.ProcessStatus)
        ' After processing, no stored parts remain under that key.
        Assert.Equal(0L, CLng(HostFixture.Scalar("SELECT COUNT(*) FROM GST_SPLIT_UPLOAD WHERE CKEY_GUID = @G", "@G", loKey.KEY_GUID)))
    End Sub

    <Fact>
    Public Sub EmailEngine_SavesAnOutboxMailWithAttachment()
        Dim loSvc = _Host.Client(Of IR_EmailEngineService)("R_EmailEngineService.svc")
        Dim loKey As New R_EmailEngineKey With {.COMPANY_ID = HostFixture.LICENSED, .USER_ID = "admin", .KEY_GUID = Guid.NewGuid().ToString("N")}
        HostFixture.SetSession(HostFixture.LICENSED, _Host.Login(HostFixture.LICENSED))

        ' The attachment's content is uploaded first as part 1 under the key. ProcessData then
        ' links it through the Key and FileId carried by the attachment entry, and returns the new
        ' mail's id.
        loSvc.Svc_R_EmailEngineLoadData(New R_EmailEngineDataPar With {.Key = loKey, .SEQ_NO = 1, .DATA = Text.Encoding.ASCII.GetBytes("report")})
        Dim lcId = loSvc.Svc_R_EmailEngineProcessData(New R_EmailEngineCommandPar With {
            .COMPANY_ID = HostFixture.LICENSED, .USER_ID = "admin", .PROGRAM_ID = "SAM01400",
            .Message = New R_EmailEngineMessage With {.EMAIL_FROM = "admin@localhost", .EMAIL_TO = "user@localhost", .EMAIL_SUBJECT = "Report", .EMAIL_BODY = "Attached"},
            .Attachments = New List(Of R_EmailEngineBackFile) From {New R_EmailEngineBackFile With {.FileId = "1", .FileName = "report", .FileExtension = "txt", .Key = loKey}}})

        ' The outbox row takes the SMTP id of the sending company.
        Assert.Equal("SMTP01", HostFixture.Scalar("SELECT CSMTP_ID FROM GST_EMAIL_OUTBOX WHERE CEMAIL_ID = @ID", "@ID", lcId))
        Assert.Equal("report", Text.Encoding.ASCII.GetString(CType(HostFixture.Scalar("SELECT OFILE FROM GST_EMAIL_ATTACHMENT WHERE CEMAIL_ID = @ID", "@ID", lcId), Byte())))
    End Sub

    <Fact>
    Public Sub EmailEngine_KeepsTheAttachmentWhenTheCompanyHasNoSmtp()
        Dim loSvc = _Host.Client(Of IR_EmailEngineService)("R_EmailEngineService.svc")
        Dim loKey As New R_EmailEngineKey With {.COMPANY_ID = HostFixture.LICENSED, .USER_ID = "admin", .KEY_GUID = Guid.NewGuid().ToString("N")}
        HostFixture.SetSession(HostFixture.LICENSED, _Host.Login(HostFixture.LICENSED))

        loSvc.Svc_R_EmailEngineLoadData(New R_EmailEngineDataPar With {.Key = loKey, .SEQ_NO = 1, .DATA = Text.Encoding.ASCII.GetBytes("report")})
        ' A company without an SMTP setting is refused with a fault.
        Assert.ThrowsAny(Of FaultException)(Function() loSvc.Svc_R_EmailEngineProcessData(New R_EmailEngineCommandPar With {
            .COMPANY_ID = "NOSMTP", .USER_ID = "admin", .PROGRAM_ID = "SAM01400",
            .Message = New R_EmailEngineMessage With {.EMAIL_FROM = "admin@localhost", .EMAIL_TO = "user@localhost", .EMAIL_SUBJECT = "Report", .EMAIL_BODY = "Attached"},
            .Attachments = New List(Of R_EmailEngineBackFile) From {New R_EmailEngineBackFile With {.FileId = "1", .FileName = "report", .FileExtension = "txt", .Key = loKey}}}))

        ' an attachment insert that fails (the same file twice) keeps no outbox row without its files
        Dim loFile As New R_EmailEngineBackFile With {.FileId = "1", .FileName = "report", .FileExtension = "txt", .Key = loKey}
        ' The subject is set to the key's GUID, so any outbox row this failing call might have
        ' left can be found afterwards. A count of zero shows the row was not kept when the second
        ' insert of the same file failed.
        Assert.ThrowsAny(Of FaultException)(Function() loSvc.Svc_R_EmailEngineProcessData(New R_EmailEngineCommandPar With {
            .COMPANY_ID = HostFixture.LICENSED, .USER_ID = "admin", .PROGRAM_ID = "SAM01400",
            .Message = New R_EmailEngineMessage With {.EMAIL_FROM = "admin@localhost", .EMAIL_TO = "user@localhost", .EMAIL_SUBJECT = loKey.KEY_GUID, .EMAIL_BODY = "Attached"},
            .Attachments = New List(Of R_EmailEngineBackFile) From {loFile, loFile}}))
        Assert.Equal(0L, CLng(HostFixture.Scalar("SELECT COUNT(*) FROM GST_EMAIL_OUTBOX WHERE CEMAIL_SUBJECT = @G", "@G", loKey.KEY_GUID)))

        ' the uploaded part stays for a retry
        Assert.Equal(1L, CLng(HostFixture.Scalar("SELECT COUNT(*) FROM GST_SPLIT_UPLOAD WHERE CKEY_GUID = @G", "@G", loKey.KEY_GUID)))
        ' The failed calls leave the part in place, so the test removes it itself.
        HostFixture.Execute("DELETE FROM GST_SPLIT_UPLOAD WHERE CKEY_GUID = @G", "@G", loKey.KEY_GUID)
    End Sub

    <Fact>
    Public Sub AccessButton_ListsTheProgramsOfTheUsersMenu()
        Dim loSvc = _Host.Client(Of IXVEVIK.IAccessButtonService)("AccessButtonService.svc", True)
        HostFixture.SetSession(HostFixture.LICENSED, "")

        ' The service answers with a message stream. Its bytes are read out and combined into the
        ' list of ProgramDTO.
        Dim loList = R_Utility.R_CombineData(Of AccessButtonBack.ProgramDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loSvc.getProgramList()))
        ' The user's menu yields exactly one program, with its button access string.
        Assert.Equal("SAM01400 A,U", String.Join(";", loList.Select(Function(x) x.CPROGRAM_ID & " " & x.CBUTTON_ACCESS)))
    End Sub

    <Fact>
    Public Sub InheritedGenericContract_AnswersTheActionsOfTheFrontsProxy()
        ' The proxy comes from a generated service reference for a contract built on a generic
        ' base contract. The test checks that GetRecord answers through it.
        Dim loSvc = _Host.Client(Of BPT00100ServiceRef.IBPT00100Service)("BPT00100Service/BPT00100Service.svc")
        HostFixture.SetSession(HostFixture.LICENSED, _Host.Login(HostFixture.LICENSED))

        ' The record is looked up by property id, reference number and language, and the name and
        ' status fields in the answer are compared as one joined string.
        Dim loRec = loSvc.Svc_R_GetRecord(New BPT00100ServiceRef.BPT00100DTO With {._CPROPERTY_ID = "TWR01", ._CREFERENCE_NO = "WP2024010001", ._CLANG_ID = "EN"})
        Assert.Equal("Andi Fit-out Work Permit Draft", loRec._CPIC_NAME & " " & loRec._CTRANSACTION_NAME & " " & loRec._CTRANSACTION_STATUS_NAME)
    End Sub
End Class
