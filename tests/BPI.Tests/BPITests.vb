Imports BPI00100Back
Imports BPI00200Back
Imports BPR00100Back

''' <summary>
''' The inquiries and reports read the e-forms of property TWR01 (db/84_bpt_seed.sql, db/94_bpi_seed.sql):
''' WP2024010001 draft, WP2024010002 approved and ongoing, FG2024010001 closed and completed,
''' OT2024010001 rejected; they change no rows.
''' </summary>
Public Class BPITests

    ''' <summary>
    ''' Property whose seeded e-forms all these tests read.
    ''' </summary>
    Private Const PROPERTY_ID As String = "TWR01"

    ''' <summary>
    ''' Baseline inquiry: every e-form type, every transaction and working status ticked, and
    ''' LENABLE_EFORM_PERIOD left unset, so no period applies. Tests change single flags on a copy
    ''' from this.
    ''' </summary>
    Private Shared Function Inquiry() As BPI00100DTO
        Return New BPI00100DTO With {.CPROPERTY_ID = PROPERTY_ID, .LALL_EFORM = True, .CLANGUAGE_ID = "en",
            .LDRAFT = True, .LOPEN = True, .LINPROGRESS = True, .LAPPROVED = True, .LCLOSED = True, .LREJECTED = True, .LCANCELLED = True,
            .LWORK_OPEN = True, .LWORK_INPROGRESS = True, .LWORK_CLOSED = True}
    End Function

    ''' <summary>
    ''' Report over January 2024 with every status ticked. pcType picks the report: "SR" is used for
    ''' the summary, "DR" for the detail and "ER" for the selected e-form.
    ''' </summary>
    Private Shared Function Report(pcType As String) As BPR00100DTO
        Return New BPR00100DTO With {.CPROPERTY_ID = PROPERTY_ID, .CPERIOD_FROM = "20240101", .CPERIOD_TO = "20240131", .CREPORT_TYPE = pcType,
            .LALL_EFORM = True, .LALL_UNIT = True, .CLANG_ID = "en", .CUSER_ID = "admin",
            .LDRAFT = True, .LOPEN = True, .LINPROGRESS = True, .LAPPROVED = True, .LCLOSED = True, .LREJECTED = True, .LCANCELLED = True}
    End Function

    ' BPI00100: choose a property and an e-form type, list its e-forms with their status names.
    <Fact>
    Public Sub EFormInquiryOfProperty()
        Dim loCls As New BPI00100CLS()
        Dim loParam = Inquiry()
        ' Properties are listed for company RCD and user admin, identified by CCODE.
        Assert.Contains(PROPERTY_ID, loCls.GetCmbProperty(New BPI00100DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin"}).Select(Function(x) x.CCODE))
        ' Code 110030 is listed as a type although none of the four seeded e-forms uses it.
        Assert.Equal({"110010", "110020", "110030", "110040"}, loCls.GetCmbEFormType(loParam).Select(Function(x) x.CTRANSACTION_CODE))
        ' With everything ticked, all four e-forms of TWR01 are returned.
        Assert.Equal(4, loCls.GenerateInquiry(loParam).Count)

        loParam.LALL_EFORM = False
        loParam.CTRANSACTION_CODE = "110010"
        ' With LALL_EFORM off, only the code in CTRANSACTION_CODE counts: the two WP e-forms.
        Dim loRows = loCls.GenerateInquiry(loParam)
        Assert.Equal({"WP2024010001", "WP2024010002"}, loRows.Select(Function(x) x.CREFERENCE_NO))
        Assert.Equal({"Approved", "In Progress", "CV Buku Baru"}, {loRows(1).CTRANSACTION_STATUS_DESC, loRows(1).CWORKING_STATUS_DESC, loRows(1).CTENANT_NAME})
    End Sub

    ' The working statuses filter only the approved and closed e-forms; the period counts only when switched on.
    <Fact>
    Public Sub EFormInquiryFilters()
        Dim loCls As New BPI00100CLS()
        Dim loParam = Inquiry()
        ' With the open and in-progress working statuses off, WP2024010002 (approved and ongoing)
        ' drops out. The draft, the closed one and the rejected one stay because their transaction
        ' statuses are not filtered by working status.
        loParam.LWORK_OPEN = False
        loParam.LWORK_INPROGRESS = False
        Assert.Equal({"WP2024010001", "FG2024010001", "OT2024010001"}, loCls.GenerateInquiry(loParam).Select(Function(x) x.CREFERENCE_NO))

        loParam = Inquiry()
        loParam.LDRAFT = False
        loParam.LREJECTED = False
        ' The period is set but has no effect while LENABLE_EFORM_PERIOD is off, so both
        ' non-draft, non-rejected e-forms remain.
        loParam.CPERIOD_FROM = "20240109"
        loParam.CPERIOD_TO = "20240131"
        Assert.Equal({"WP2024010002", "FG2024010001"}, loCls.GenerateInquiry(loParam).Select(Function(x) x.CREFERENCE_NO))
        ' Once the period is switched on, WP2024010002 drops out; going by this assertion its date
        ' lies before the 9th.
        loParam.LENABLE_EFORM_PERIOD = True
        Assert.Equal({"FG2024010001"}, loCls.GenerateInquiry(loParam).Select(Function(x) x.CREFERENCE_NO))
    End Sub

    ' BPI00200: a property's transactions by tenant and by transaction type, with the tenant lookup.
    <Fact>
    Public Sub TransactionInquiryByTenantAndType()
        Dim loCls As New BPI00200CLS()
        ' CFILTER_BY picks what CFILTER_VALUE holds: a tenant id here, a transaction code further
        ' down.
        Dim loParam As New BPI00200DTO With {.CPROPERTY_ID = PROPERTY_ID, .CLANG_ID = "en", .CFILTER_BY = "TENANT", .CFILTER_VALUE = "T002"}
        Assert.Contains(PROPERTY_ID, loCls.GetCmbProperty(New BPI00200DTO With {.CCOMPANY_ID = "RCD", .CUSER_ID = "admin"}).Select(Function(x) x.CCODE))
        Assert.Contains("Overtime Request", loCls.GetCmbTransactionType(loParam).Select(Function(x) x.CNAME))
        ' The tenant list gives both tenants of the property, whatever the filter value.
        Assert.Equal({"T001", "T002"}, loCls.getTenantList(loParam).Select(Function(x) x.CTENANT_ID))

        Dim loRows = loCls.GenerateInquiry(loParam)
        Assert.Equal({"WP2024010002", "OT2024010001"}, loRows.Select(Function(x) x.CREFERENCE_NO))
        ' The first row is the approved work permit; its creator and its approver both show as
        ' Administrator.
        Assert.Equal({"Approved", "Administrator", "Administrator"}, {loRows(0).CTRANSACTION_STATUS, loRows(0).CCREATE_BY_NAME, loRows(0).CAPPROVER_NAME})
        ' Made by the tenant in the tenant apps: the tenant's name; no approver set up for goods permits.
        loParam.CFILTER_BY = "TRANS"
        loParam.CFILTER_VALUE = "110020"
        Dim loRow = Assert.Single(loCls.GenerateInquiry(loParam))
        ' The creator name is the tenant's own name, and the approver is Nothing rather than an
        ' empty string.
        Assert.Equal({"FG2024010001", "PT Kopi Pagi", Nothing}, {loRow.CREFERENCE_NO, loRow.CCREATE_BY_NAME, loRow.CAPPROVER_NAME})
    End Sub

    ' BPR00100: the summary counts each status per e-form type; the detail lists the e-forms of a unit type or tenant.
    <Fact>
    Public Sub SummaryAndDetailReports()
        Dim loCls As New BPR00100CLS()
        ' Unit types come in code order.
        Assert.Equal({"KIOSK", "OFFICE", "SHOP"}, loCls.GetCmbUnitType(Report("SR")).Select(Function(x) x.CCODE))
        Dim loSummary = loCls.getReport(Report("SR"))
        Assert.Equal({"110010", "110020", "110040"}, loSummary.Select(Function(x) x.CTRANSACTION_CODE))
        ' Row 0 is 110010: one draft (WP2024010001) and one approved (WP2024010002).
        Assert.Equal({1, 0, 1, 0}, {loSummary(0).IDRAFT, loSummary(0).IOPEN, loSummary(0).IAPPROVED, loSummary(0).ICLOSED})

        Dim loParam = Report("DR")
        ' Only e-forms of OFFICE units: the approved work permit and the overtime request.
        loParam.LALL_UNIT = False
        loParam.CUNIT_TYPE = "OFFICE"
        Assert.Equal({"WP2024010002", "OT2024010001"}, loCls.getReport(loParam).Select(Function(x) x.CREFERENCE_NO))
        loParam.LALL_UNIT = True
        loParam.CTENANT_ID = "T001"
        ' Back to all units but tenant T001 only; with closed e-forms excluded, a single draft
        ' e-form remains.
        loParam.LCLOSED = False
        Dim loRow = Assert.Single(loCls.getReport(loParam))
        Assert.Equal({"WP2024010001", "Harbour Tower", "Kiosk", "Draft"}, {loRow.CREFERENCE_NO, loRow.CPROPERTY_NAME, loRow.CUNIT_TYPE_NAME, loRow.CTRANSACTION_STATUS_NAME})
    End Sub

    ' BPR00100: one selected e-form with its work items and approvers, found through the e-form lookup, and its e-mail.
    <Fact>
    Public Sub SelectedEFormWithSubReportsAndEmail()
        Dim loCls As New BPR00100CLS()
        Dim loParam = Report("ER")
        loParam.CTRANSACTION_CODE = "110010"
        ' The lookup lists the e-forms of the code in CTRANSACTION_CODE.
        Assert.Equal({"WP2024010001", "WP2024010002"}, loCls.geteFormLookupList(loParam).Select(Function(x) x.CREFERENCE_NO))
        loParam.CREFERENCE_NO = "WP2024010002"
        ' Approved is switched off, yet the selected approved e-form is still returned, so the
        ' selected-e-form report does not filter by these statuses.
        loParam.LAPPROVED = False

        Dim loRow = Assert.Single(loCls.getReport(loParam))
        Assert.Equal({"Rina", "21:00", "In Progress"}, {loRow.CPIC_NAME, loRow.CWORK_SCH_TIME_FROM, loRow.CWORKING_STATUS_NAME})
        Assert.Equal({"Partition wall", "Lighting"}, loCls.getSubReport(loParam).Select(Function(x) x.CWORK_ITEM_LIST))
        ' Exactly one approver entry, with its assignment date as yyyyMMdd text.
        Dim loApprover = Assert.Single(loCls.getSubReport2(loParam))
        Assert.Equal({"Administrator", "20240102"}, {loApprover.CAPPROVER_NAME, loApprover.CASSIGNMENT_DATE})

        ' The e-mail goes to the tenant in CTENANT_ID, so it is set to the e-form's own tenant.
        loParam.CTENANT_ID = "T002"
        Dim loMail = loCls.getEmailIdAndFormat(loParam)
        Assert.Equal({"buku@localhost", "Fit-out Work Permit WP2024010002"}, {loMail.CEMAIL_TO, loMail.CEMAIL_SUBJECT})
        ' The body is plain text, not HTML.
        Assert.False(loMail.LFLAG_HTML)
        Assert.Contains("CV Buku Baru", loMail.CEMAIL_BODY)
    End Sub

    <Fact>
    Public Sub TenantAndUnitLookups()
        Dim loCls As New BPR00100CLS()
        Assert.Equal({"PT Kopi Pagi", "CV Buku Baru"}, loCls.getTenantLookupList(PROPERTY_ID).Select(Function(x) x.CTENANT_NAME))
        Assert.Equal({"Kiosk", "Office", "Shop"}, loCls.getUnitLookupList(PROPERTY_ID).Select(Function(x) x.CUNIT_TYPE_NAME))
    End Sub

End Class
