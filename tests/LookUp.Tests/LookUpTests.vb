Imports System.Diagnostics
Imports System.IO
Imports System.Xml.Linq
Imports MySqlConnector
Imports R_Common
Imports R_FrontEnd
Imports NorroFen
Imports BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef
Imports RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef
Imports RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef

''' <summary>
''' Starts bin/ServiceHost.exe on the loaded database, gives the company LKT a licence and logs admin on to it.
''' The lookups read the seeded rows of company RCD, which their parameters name.
''' </summary>
Public Class LookUpHost
    Implements IDisposable
    ''' <summary>
    ''' The host process started by the constructor; Dispose kills it only if it has not already
    ''' exited.
    ''' </summary>
    Private ReadOnly _Process As Process
    ''' <summary>
    ''' Access token taken from the server context after logon and copied into R_Context by every
    ''' SetSession call; it is still empty during the SetSession call that precedes logon.
    ''' </summary>
    Private _Token As String = ""

    Public Sub New()
        ' Folder of the test assembly, handed to StartHost to start the service host from there.
        Dim lcBin As String = Path.GetDirectoryName(GetType(LookUpHost).Assembly.Location)
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        ' Clears rows for LKT left over from an earlier run, so the inserts below don't run into
        ' duplicate keys.
        Cleanup()
        ' Seeds company LKT, admin's membership in it and a concurrent-user licence for five
        ' users; the three statements go in one command text and run as one batch.
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME) VALUES ('LKT', 'Lookup test');" &
                "INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('LKT', 'admin', 'ADMIN');" &
                "INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('LKT', 'CONCURRENT USER', 5, 30)")
        ' Started after the seed rows are written, so the logon below finds LKT, admin's
        ' membership and its licence.
        _Process = StartHost(lcBin)

        ' Puts the LKT/admin context in place before the channel is built; the context behavior
        ' added to the endpoint carries it with the logon call.
        SetSession()
        Dim loFactory As New ServiceModel.ChannelFactory(Of IR_SecurityPolicyService)(New ServiceModel.BasicHttpBinding("RegularBinding"),
            New ServiceModel.EndpointAddress(R_WCFUtility.R_GetWCFServiceUrl() & "R_SecurityPolicyService.svc"))
        loFactory.Endpoint.Behaviors.Add(New R_ServiceContextBehavior())
        ' The password is hashed with the user id as the second argument before it is sent; a
        ' False result aborts the fixture, so no test runs without a session.
        If Not loFactory.CreateChannel().Svc_R_SecurityPolicyLogon(New R_SecurityPolicyDTO With {.cCompanyId = "LKT", .cUserId = "admin"},
                                                                   R_Utility.HashPassword("admin123", "admin")) Then Throw New InvalidOperationException("login failed")
        ' The reply's context has replaced the caller's by this point, so the access token the
        ' server issued is read from it and kept for later sessions.
        _Token = CStr(R_Context._GetServerContext("ACCESS_TOKEN"))
    End Sub

    ''' <summary>The session of admin in LKT on the calling thread (the call context is per thread).</summary>
    Public Sub SetSession()
        ' Each test class instance calls this again, because xUnit may run a test on a different
        ' thread from the one that built the fixture.
        R_Context._SetInternalContext("COMPANY_ID", "LKT")
        R_Context._SetInternalContext("USER_ID", "admin")
        R_Context._SetInternalContext("COMPUTER_ID", "TESTPC")
        R_Context._SetInternalContext("APPLICATION_ID", "BS")
        R_Context._AccessToken = _Token
    End Sub

    ''' <summary>
    ''' Deletes LKT's rows from all four tables, including SAM_USER_LOCKING, which the seed itself
    ''' never writes; it runs before seeding and again on Dispose.
    ''' </summary>
    Private Shared Sub Cleanup()
        Execute("DELETE FROM SAM_COMPANIES WHERE CCOMPANY_ID = 'LKT'; DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = 'LKT';" &
                "DELETE FROM GST_LICENSE WHERE CCOMPANY_ID = 'LKT'; DELETE FROM SAM_USER_LOCKING WHERE CCOMPANY_ID = 'LKT'")
    End Sub

    ''' <summary>
    ''' Opens a new connection for each call; DB_NAME and DB_PASSWORD from the environment override
    ''' the local defaults, and a failing statement throws and stops the fixture.
    ''' </summary>
    Private Shared Sub Execute(pcQuery As String)
        Using loConn As New MySqlConnection("Server=127.0.0.1;Database=" & If(Environment.GetEnvironmentVariable("DB_NAME"), "BIMASAKTI") &
                                            ";User ID=bimasakti;Password=" & If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
            loConn.Open()
            ' The statement starts with Call because a VB statement can't begin with New; the
            ' affected row count is discarded.
            Call New MySqlCommand(pcQuery, loConn).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Kills the host only if it is still running, then removes the seeded rows of LKT.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub
End Class

''' <summary>
''' IClassFixture shares one LookUpHost across all tests of the class, so the host starts and logs
''' on once.
''' </summary>
Public Class LookUpTests
    Implements IClassFixture(Of LookUpHost)

    ''' <summary>
    ''' xUnit builds a new instance for every test, so the session is set again on that test's
    ''' thread.
    ''' </summary>
    Public Sub New(poHost As LookUpHost)
        poHost.SetSession()
    End Sub

    ''' <summary>The texts the lookup's grid showed in the visible cells of the row Pick chose.</summary>
    Private Shared _Shown As String

    ''' <summary>Opens poForm from a lookup button with poParameter, picks the row that pcCode names in the form's list, presses OK; returns what the button hands back.</summary>
    Private Shared Function Pick(poForm As R_FormBase, poParameter As Object, pcField As String, pcCode As String) As Object
        ' A form that hosts the lookup button; it is shown before the click and closed afterwards.
        Dim loOwner As New R_FormBase
        Dim loButton As New R_LookUp
        Dim loReturned As Object = Nothing
        ' BeginInvoke posts the work so it runs on the form's message loop after the Shown
        ' handlers have returned, once the form is on screen.
        AddHandler poForm.Shown, Sub() poForm.BeginInvoke(New MethodInvoker(
            Sub()
                ' Single throws if the form has no return control or more than one.
                Dim loReturn As R_ReturnLookUpAndFind = poForm.Controls.OfType(Of R_ReturnLookUpAndFind)().Single()
                Dim loList As IList = CType(loReturn.R_BindingSource.List, IList)
                ' Moves the current row to the first row whose pcField property, read by late
                ' binding, equals pcCode; with no match FindIndex gives -1.
                loReturn.R_BindingSource.Position = loList.Cast(Of Object)().ToList().FindIndex(Function(r) CStr(CallByName(r, pcField, CallType.Get)) = pcCode)
                Dim loGrid As DataGridView = poForm.Controls.OfType(Of R_RadGridView)().Single().GridControl
                ' The visible cells' formatted values are joined with "|" before OK closes the
                ' form, so the row's grid text can still be checked after Pick returns.
                _Shown = String.Join("|", loGrid.CurrentRow.Cells.Cast(Of DataGridViewCell)().Where(Function(c) c.Visible).Select(Function(c) c.FormattedValue))
                ' Pressing OK returns the current row, which the button then hands to its
                ' R_Return_LookUp handlers.
                loReturn.R_OKButton.PerformClick()
            End Sub))
        ' Both arguments are ByRef, so assigning them makes the button open poForm with
        ' poParameter instead of its own choice.
        AddHandler loButton.R_Before_Open_Form, Sub(ByRef poTarget As R_FormBase, ByRef poPar As Object)
                                                    poTarget = poForm
                                                    poPar = poParameter
                                                End Sub
        ' Captures what the button hands back; loReturned stays Nothing if the event never fires.
        AddHandler loButton.R_Return_LookUp, Sub(poResult As Object) loReturned = poResult
        loOwner.Controls.Add(loButton)
        loOwner.Show()
        ' Pick reads loReturned right after this call, so the button must have finished with the
        ' form by the time PerformClick returns.
        loButton.PerformClick()
        loOwner.Close()
        Return loReturned
    End Function

    <Fact>
    Public Sub Unit_lookup_lists_the_units_of_the_tenant_and_returns_the_chosen_unit()
        ' Tenant T001 on property TWR01 gives two units, KIOSK then SHOP.
        Dim loFilter As New LookUpUnitDTO With {._CPROPERTY_ID = "TWR01", ._CTENANT_ID = "T001", ._CLANG_ID = "EN"}
        Assert.Equal({"KIOSK", "SHOP"}, BIMASAKTI_LookUp.LookupForm.BPL00100(loFilter).Select(Function(u) u.CUNIT_TYPE))
        ' An empty tenant id widens the result to three units of the property.
        loFilter._CTENANT_ID = ""
        Assert.Equal(3, BIMASAKTI_LookUp.LookupForm.BPL00100(loFilter).Count)

        ' The sender flag picks the lookup the form shows, the same BPL00100 as the direct call
        ' above.
        Dim loParam As New ParameterDTO With {._CLOOKUPSENDERFLAG = "BPL00100", ._CPROPERTY_ID = "TWR01", ._CTENANT_ID = "T001", ._CLANG_ID = "EN"}
        ' CUNIT_TYPE is the property Pick matches, so "SHOP" selects the shop unit.
        Dim loUnit As LookUpUnitListDTO = Pick(New BIMASAKTI_LookUp.LookupForm, loParam, "CUNIT_TYPE", "SHOP")
        Assert.Equal("Shop", loUnit.CUNIT_TYPE_NAME)
        Assert.Equal("Floor 1", loUnit.CFLOOR_NAME)
        Assert.Equal("PT Kopi Pagi", loUnit.CTENANT_NAME)
        ' The grid's visible columns show the type name, floor, tower and tenant name, in this
        ' order.
        Assert.Equal("Shop|Floor 1|Tower A|PT Kopi Pagi", _Shown)
    End Sub

    <Fact>
    Public Sub Lookup_form_lists_the_rows_of_its_code_by_the_parameters_and_returns_the_chosen_row()
        ' Sender flag GSL03000 selects the category lookup, limited to item 21, type S and parent
        ' ELC.
        Dim loParam As New GENERAL_PUB_DTO With {._cLookUpSenderFlag = "GSL03000", ._cCompanyId = "RCD", ._cCategoryItem = "21", ._cCategoryType = "S", ._cCategoryParent = "ELC"}
        Dim loRow As GSL03000DTO = Pick(New RHAPSODY_LookUp.LookUpForm, loParam, "cCategoryCode", "LMP")
        Assert.Equal("Lamps", loRow.cCategoryDesc)
        Assert.Contains("Lamps", _Shown)

        ' These parameters list CBL and LMP; changing to type C with no parent lists ELC and MEC.
        Assert.Equal({"CBL", "LMP"}, RHAPSODY_LookUp.LookUpForm.getLookUpList(loParam, GetType(GSL03000DTO)).Cast(Of GSL03000DTO).Select(Function(r) r.cCategoryCode))
        loParam._cCategoryType = "C"
        loParam._cCategoryParent = ""
        Assert.Equal({"ELC", "MEC"}, RHAPSODY_LookUp.LookUpForm.getLookUpList(loParam, GetType(GSL03000DTO)).Cast(Of GSL03000DTO).Select(Function(r) r.cCategoryCode))

        ' The product lookup uses its own form class and a HOTEL_PUB_DTO; PRD002 selects the
        ' product.
        Dim loProduct As ICL00100DTO = Pick(New RHAPSODY_LookUp.LookUpFormICL00100, New HOTEL_PUB_DTO With {._cLookUpSenderFlag = "ICL00100", ._cCompanyId = "RCD"}, "cProductId", "PRD002")
        Assert.Equal("Air Filter", loProduct.cProductName)
    End Sub

    <Fact>
    Public Sub Gateways_turn_a_typed_code_into_its_description_and_an_unknown_code_into_none()
        ' The gateways are called directly, with no form involved.
        Dim loGeneral As New RHAPSODY_LookUp.GENERAL_PubServiceGateway
        Dim loHotel As New RHAPSODY_LookUp.HOTEL_PubServiceGateway
        ' The code is given in lower case and still finds Engineering; an unknown code returns
        ' Nothing instead of throwing.
        Assert.Equal("Engineering", loGeneral.LookUpDepartmentMasterDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cDeptCode = "eng", ._lActive = True}))
        Assert.Null(loGeneral.LookUpDepartmentMasterDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cDeptCode = "XXX", ._lActive = True}))
        ' Reads the description of code "id" in class _LANGUAGE, in English.
        Assert.Equal("Indonesian", loGeneral.LookUpGeneralTableDesc(New GENERAL_PUB_DTO With {._cCode = "id", ._cClassId = "_LANGUAGE", ._cForeignLanguage = "en"}))
        ' This gateway returns an object rather than a string; an unknown code with an empty
        ' module gives Nothing.
        Assert.Equal("Property Approval", loGeneral.LookUpActivityApprovalDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cApprovalCode = "BP00100", ._cModuleId = "BPM", ._cForeignLanguage = "en"}).cApprovalDesc)
        Assert.Null(loGeneral.LookUpActivityApprovalDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cApprovalCode = "ZZ", ._cModuleId = "", ._cForeignLanguage = "en"}))
        Assert.Equal("Administrator", loHotel.LookUpUserDesc(New HOTEL_PUB_DTO With {._cCompanyId = "RCD", ._cUserId = "admin"}))
        Assert.Equal("Engineering Store Request", loHotel.LookUpICRequestMasterDesc(New HOTEL_PUB_DTO With {._cCompanyId = "RCD", ._cDeptCode = "ENG", ._cRequestCode = "SR01"}).cRequestDescription)
        ' The product and request forms read the description at once: an unknown code gives an empty description, shown with their message.
        Assert.True(String.IsNullOrWhiteSpace(loHotel.LookUpProductDesc(New HOTEL_PUB_DTO With {._cCompanyId = "RCD", ._cProductId = "NOPE"}).cProductName))
    End Sub

    <Fact>
    Public Sub Descriptions_keep_to_the_filters_of_their_lookup()
        Dim loGeneral As New RHAPSODY_LookUp.GENERAL_PubServiceGateway
        ' An inactive department is unknown to a lookup of active departments; a header account to a lookup of normal accounts.
        Assert.Null(loGeneral.LookUpDepartmentMasterDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cDeptCode = "OLD", ._lActive = True}))
        ' Without _lActive the same department OLD is found, so _lActive True is what hides it.
        Assert.Equal("Closed Department", loGeneral.LookUpDepartmentMasterDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cDeptCode = "OLD"}))
        ' Journal group JG09 of type 3 gives Nothing.
        Assert.Null(loGeneral.LookUpJournalGroupDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cJrngrpType = "3", ._cJrngrpCode = "JG09"}))
        ' The COA description is asked of the service client directly, fetched by contract, client
        ' type and the relative path of the .svc.
        Dim loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IRHAPSODY_PUB_Service, RHAPSODY_PUB_ServiceClient)(e_ServiceClientType.RegularService, "RHAPSODY_PUB_Service/RHAPSODY_PUB_Service.svc")
        ' Account 1100 gives Nothing, while 1102 under the same type gives Bank.
        Assert.Null(loClient.getLookUpCOATableDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cGlaccountTp = "0", ._cGlaccountNo = "1100"}))
        Assert.Equal("Bank", loClient.getLookUpCOATableDesc(New GENERAL_PUB_DTO With {._cCompanyId = "RCD", ._cGlaccountTp = "0", ._cGlaccountNo = "1102"}))
    End Sub

    <Fact>
    Public Sub Geography_combos_list_the_places_under_a_code_or_the_place_itself()
        ' With _LWITH_CHILD the call lists the places under ID (DKI and JBR); without it, it
        ' returns ID itself as the only row.
        Dim loStates = BIMASAKTI_LookUp.Common.RFT_GET_GSB_GEOGRAPHY_INFO(New ParameterDTO With {._CCODE = "ID", ._CLANG_ID = "EN", ._LWITH_CHILD = True})
        Assert.Equal({"DKI", "JBR"}, loStates.Select(Function(s) s._CCODE))
        Assert.Equal("Indonesia", BIMASAKTI_LookUp.Common.RFT_GET_GSB_GEOGRAPHY_INFO(New ParameterDTO With {._CCODE = "ID", ._CLANG_ID = "EN"}).Single()._CDESC)
    End Sub

    <Fact>
    Public Sub Dates_go_to_the_server_as_text_and_come_back()
        ' The 22:30 time part shows that the date formats drop the time.
        Dim ldDate As New Date(2024, 1, 5, 22, 30, 0)
        ' Passing the number 3 gives the same text as IS_DATE.
        Assert.Equal("20240105", BIMASAKTI_LookUp.Common.setStringFromDateTime(ldDate, 3))
        Assert.Equal("20240105", BIMASAKTI_LookUp.Common.setStringFromDateTime(ldDate, BIMASAKTI_LookUp.DateTimeFormat.IS_DATE))
        Assert.Equal("22:30", BIMASAKTI_LookUp.Common.setStringFromDateTime(ldDate, BIMASAKTI_LookUp.DateTimeFormat.Time))
        Assert.Equal("05012024", BIMASAKTI_LookUp.Common.setStringFromDateTime(ldDate, BIMASAKTI_LookUp.DateTimeFormat.ddMMyyyy))
        ' A Nothing date gives an empty string, not an exception.
        Assert.Equal("", BIMASAKTI_LookUp.Common.setStringFromDateTime(Nothing))
        Assert.Equal(ldDate.Date, BIMASAKTI_LookUp.Common.setDateTimeFromString("20240105").Value)
        ' The RHAPSODY parser accepts a bare time; only the time of day is checked.
        Assert.Equal(New TimeSpan(22, 30, 0), RHAPSODY_LookUp.Common.setDateTimeFromString("22:30").Value.TimeOfDay)
        ' A string of only whitespace gives no value instead of throwing.
        Assert.False(BIMASAKTI_LookUp.Common.setDateTimeFromString(" ").HasValue)
        ' Text that is not a date comes back unchanged.
        Assert.Equal("n/a", BIMASAKTI_LookUp.Common.setDisplayDateTime("n/a"))
    End Sub
End Class
