Imports System.IO
Imports Newtonsoft.Json.Linq
Imports R_Web.API

''' <summary>
''' The two routes of the Web API over HTTP, the tokens they hand out, and the push job.
''' </summary>
Public Class WebApiTests
    Implements IClassFixture(Of ApiFixture)

    ''' <summary>
    ''' xUnit creates one fixture for the whole class, so every test shares one host, one endpoint
    ''' and one push folder.
    ''' </summary>
    Private ReadOnly _Api As ApiFixture

    Public Sub New(poApi As ApiFixture)
        _Api = poApi
    End Sub

    ''' <summary>
    ''' Returns the HTTP status and the reply; the secret varies per test while the client id is
    ''' always the fixture's.
    ''' </summary>
    Private Function PublicToken(pcCustomer As String, pcSecret As String) As Tuple(Of Integer, JObject)
        Return _Api.Post("api/PublicTokenManagement/PublicTokenService",
                         New With {.CCUSTOMER_ID = pcCustomer, .CLIENT_ID = ApiFixture.CLIENT_ID, .CLIENT_SECRET = pcSecret})
    End Function

    <Fact>
    Public Sub Login_of_a_company_user_returns_a_token_of_the_login_settings_also_after_a_public_token()
        ' A public token is issued first to show that logins still work after one in the same
        ' running host.
        Assert.Equal(200, PublicToken("TSTAPI", ApiFixture.CLIENT_SECRET).Item1)
        Dim loReply = _Api.Post("api/Login", New With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin", .CPASSWORD = "admin123"})

        Assert.Equal(200, loReply.Item1)
        ' On success the login reply holds the user name and token at the top level, while the
        ' public route nests its token under data.
        Assert.Equal("Administrator", CStr(loReply.Item2("CUSER_NAME")))
        ' the settings Global.asax registers for the login
        Dim loPar As New R_WebAPIUtility.R_TokenValidatorParameter With {.SecretCode = "YOUR_SECRET_CODE", .TokenIssuer = "tokenissuer.example",
            .TokenAudience = "mobile", .CoId = "RCD", .UserId = "admin", .TokenString = CStr(loReply.Item2("CTOKEN"))}
        ' Validation succeeds only if the token was signed with these login settings for
        ' RCD/admin, and its role must be AdminRole.
        Assert.Equal("AdminRole", R_WebAPIUtility.R_ValidateToken(loPar).UserRole)
    End Sub

    <Fact>
    Public Sub Login_refuses_a_wrong_password_and_a_user_of_another_company()
        Dim loWrong = _Api.Post("api/Login", New With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin", .CPASSWORD = "wrong"})
        Dim loOther = _Api.Post("api/Login", New With {.CCOMPANY_ID = "NOCOMPANY", .CUSER_ID = "admin", .CPASSWORD = "admin123"})

        ' Both failures are refused with status 500, and the error code tells them apart: ERRLOG2
        ' for the wrong password, ERRLOG1 for the unknown company.
        Assert.Equal(500, loWrong.Item1)
        Assert.Equal("ERRLOG2", CStr(loWrong.Item2("error")("code")))
        Assert.Equal("ERRLOG1", CStr(loOther.Item2("error")("code")))
        Assert.Null(loOther.Item2("CTOKEN"))
    End Sub

    <Fact>
    Public Sub Public_client_gets_a_token_that_validates_for_it_only()
        Dim loReply = PublicToken("TSTAPI", ApiFixture.CLIENT_SECRET)
        Assert.Equal(200, loReply.Item1)
        ' A successful public reply still carries an error object, with code "0".
        Assert.Equal("0", CStr(loReply.Item2("error")("code")))
        Dim lcToken = CStr(loReply.Item2("data")("CTOKEN"))

        ' Public tokens use their own secret, issuer and audience; CoId is the property id and
        ' UserId is BS.
        Dim loPar As New R_WebAPIUtility.R_TokenValidatorParameter With {.SecretCode = "YOUR_PUBLIC_SECRET_CODE",
            .TokenIssuer = "http://platform.example", .TokenAudience = "http://platform.example",
            .CoId = "TSTAPI", .UserId = "BS", .TokenString = lcToken}
        Dim loResult = R_WebAPIUtility.R_ValidateToken(loPar)
        Assert.Equal("3rdParty", loResult.UserRole)
        Assert.True(loResult.ExpiredDate > DateTime.UtcNow)

        ' The same token fails for another property, which shows it is bound to TSTAPI.
        loPar.CoId = "P001"
        Assert.ThrowsAny(Of Exception)(Sub() R_WebAPIUtility.R_ValidateToken(loPar))
        loPar.CoId = "TSTAPI"
        ' Swaps the last two characters for a pair that surely differs, e.g. "…xyAA" becomes
        ' "…xyBB", so the signature no longer matches.
        loPar.TokenString = lcToken.Substring(0, lcToken.Length - 2) & If(lcToken.EndsWith("AA"), "BB", "AA")
        Assert.ThrowsAny(Of Exception)(Sub() R_WebAPIUtility.R_ValidateToken(loPar))
    End Sub

    <Fact>
    Public Sub Public_client_with_a_wrong_secret_or_property_gets_no_token()
        ' A wrong secret and an unknown property both give 500 with code 4003, so the reply does
        ' not tell which of the two was wrong.
        For Each loReply In {PublicToken("TSTAPI", "d3Jvbmc="), PublicToken("NOPROPERTY", ApiFixture.CLIENT_SECRET)}
            Assert.Equal(500, loReply.Item1)
            Assert.Equal("4003", CStr(loReply.Item2("error")("code")))
        Next
    End Sub

    ''' <summary>
    ''' Inserts a notification and one recipient with LPROCESS 0, meaning pending; pcRef serves as
    ''' reference, message ref id and recipient message id, and its TSTAPI prefix lets Cleanup find
    ''' the rows.
    ''' </summary>
    Private Shared Sub AddNotification(pcRef As String, pcRecipientType As String, pcFcmId As String)
        ApiFixture.Execute("INSERT INTO GSM_MOBILE_NOTIFICATION (CPROPERTY_ID, CREF_NO, CAPP_TYPE, CRECIPIENT_TYPE, CTITLE, CMESSAGE, " &
            "CMESSAGE_GROUP, CMESSAGE_REF_ID) VALUES ('P001', @REF, 'EFORM_TENANT', @TYPE, 'Permit', 'Approved', 'EFORM', @REF);" &
            "INSERT INTO GSM_MOBILE_NOTIFICATION_RECIPIENT (CMESSAGE_ID, CPROPERTY_ID, CREF_NO, CFCM_ID, LPROCESS) VALUES (@REF, 'P001', @REF, @FCM, 0)",
            "@REF", pcRef, "@TYPE", pcRecipientType, "@FCM", pcFcmId)
    End Sub

    Private Shared Function Processed(pcRef As String) As Boolean
        ' Looks the recipient up by message id, which AddNotification set equal to the reference.
        Return CBool(ApiFixture.Scalar("SELECT LPROCESS FROM GSM_MOBILE_NOTIFICATION_RECIPIENT WHERE CMESSAGE_ID = @REF", "@REF", pcRef))
    End Function

    <Fact>
    Public Sub PushNotif_sends_the_pending_notifications_and_marks_them()
        AddNotification("TSTAPI1", "INDIVIDUAL", "tst-player")
        ' TSTAPI2 is of type ALL; together with the tenant row for property P001, this checks
        ' below that the tenant's device is also reached.
        AddNotification("TSTAPI2", "ALL", "tst-player")
        ApiFixture.Execute("INSERT INTO BPM_TENANT (CPROPERTY_ID, CTENANT_ID, CTOKEN_ID) VALUES ('P001', 'TSTAPI', 'tst-tenant-device')")

        ' Blocks until PushNotif exits, on a fresh config copy aimed at the test database.
        ApiFixture.Run("PushNotif.exe", ApiFixture.ProgramConfig("PushNotif.exe"))

        Assert.True(Processed("TSTAPI1"))
        Assert.True(Processed("TSTAPI2"))
        ' The job stamps PUSHNOTIF as the updater of each row it marks.
        Assert.Equal("PUSHNOTIF", CStr(ApiFixture.Scalar("SELECT CUPDATE_BY FROM GSM_MOBILE_NOTIFICATION_RECIPIENT WHERE CMESSAGE_ID = 'TSTAPI1'")))
        ' Each file is one request the endpoint received; other tests share the folder, so only
        ' TSTAPI references are kept, and ToDictionary throws if a reference was sent twice.
        Dim loSent = Directory.GetFiles(_Api.PushFolder).Select(Function(f) JObject.Parse(File.ReadAllText(f))).
            Where(Function(x) CStr(x("notification")("data")("cref_no")).StartsWith("TSTAPI")).
            ToDictionary(Function(x) CStr(x("notification")("data")("cref_no")))
        ' An INDIVIDUAL notification goes only to its recipient's id.
        Assert.Equal({"tst-player"}, loSent("TSTAPI1")("notification")("include_player_ids").Select(Function(x) CStr(x)))
        Assert.Contains("tst-tenant-device", loSent("TSTAPI2")("notification")("include_player_ids").Select(Function(x) CStr(x)))
        ' The authorization header comes from PushNotif's config and is checked as the endpoint
        ' recorded it.
        Assert.Equal("Basic <ONESIGNAL_REST_API_KEY>", CStr(loSent("TSTAPI1")("authorization")))
    End Sub

    <Fact>
    Public Sub PushNotif_sends_a_title_and_message_with_quotes_and_line_breaks_as_written()
        AddNotification("TSTAPI4", "INDIVIDUAL", "tst-player")
        ' Quotes, CRLF and a backslash all need escaping in JSON, so they only compare equal below
        ' if the request body was encoded correctly.
        ApiFixture.Execute("UPDATE GSM_MOBILE_NOTIFICATION SET CTITLE = @TITLE, CMESSAGE = @MSG WHERE CREF_NO = 'TSTAPI4'",
            "@TITLE", "Permit ""A-1""", "@MSG", "Approved" & vbCrLf & "Folder C:\Permits")

        ApiFixture.Run("PushNotif.exe", ApiFixture.ProgramConfig("PushNotif.exe"))

        Assert.True(Processed("TSTAPI4"))
        ' Single also fails if TSTAPI4 was sent more than once.
        Dim loSent = Directory.GetFiles(_Api.PushFolder).Select(Function(f) JObject.Parse(File.ReadAllText(f))).
            Single(Function(x) CStr(x("notification")("data")("cref_no")) = "TSTAPI4")
        Assert.Equal("Permit ""A-1""", CStr(loSent("notification")("headings")("en")))
        Assert.Equal("Approved" & vbCrLf & "Folder C:\Permits", CStr(loSent("notification")("contents")("en")))
    End Sub

    <Fact>
    Public Sub PushNotif_leaves_a_notification_pending_when_the_endpoint_cannot_be_reached()
        AddNotification("TSTAPI3", "INDIVIDUAL", "tst-player")
        ' The URL is read from the original config and then replaced as text in the copy, so the
        ' job posts to port 1 on the loopback address instead.
        Dim lcUrl = ApiFixture.Setting(Path.Combine(ApiFixture.Bin, "PushNotif.exe.config"), "URL_NOTIF")

        ApiFixture.Run("PushNotif.exe", ApiFixture.ProgramConfig("PushNotif.exe", lcUrl, "http://127.0.0.1:1/"))

        ' A failed send leaves LPROCESS at 0.
        Assert.False(Processed("TSTAPI3"))
        ' The still-pending row is removed at once, so a PushNotif run in a later test does not
        ' send it; Cleanup would otherwise remove it only at Dispose.
        ApiFixture.Execute("DELETE FROM GSM_MOBILE_NOTIFICATION_RECIPIENT WHERE CMESSAGE_ID = 'TSTAPI3'")
    End Sub
End Class
