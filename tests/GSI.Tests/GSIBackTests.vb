Imports GSI00100Back
Imports GSI00100Common
Imports GSI00200Back
Imports GSI01100Back

''' <summary>
''' Tests of the GSI inquiries through their back classes on the seed of company RCD (db/93_gsi_seed.sql): product
''' PRD01 added (A0001) and edited in two fields (A0002), department D01 of P002 deleted (A0003); two
''' approvals of log group BPM (P001 on 2 February, P002 on 5 February 2026). Nothing is changed.
''' </summary>
Public Class GSIBackTests

    ''' <summary>
    ''' Flattens each row to "CRECID CFIELD_NAME" so whole results compare as string arrays; the
    ''' company is always RCD, and the filters are passed through as given.
    ''' </summary>
    Private Shared Function Audit(Optional pcGroups As String = "", Optional pcActions As String = "", Optional pcFrom As String = "", Optional pcTo As String = "") As String()
        Return New GSI00100Cls().GetAuditHistory(New ParameterDTO With {.CCOMPANY_ID = "RCD", .CGROUP_LIST = pcGroups, .CACTION_LIST = pcActions,
                                                                        .CDATE_FROM = pcFrom, .CDATE_TO = pcTo}).Select(Function(x) x.CRECID & " " & x.CFIELD_NAME).ToArray()
    End Function

    <Fact>
    Public Sub AuditHistory_ListsByFiltersAndForOneRecord()
        Dim loCls As New GSI00100Cls()
        ' Groups come back in code order, GSM before ORG.
        Assert.Equal({"GSM", "ORG"}, loCls.GetCmbGroup().Select(Function(x) x.CCODE))
        Assert.Equal({"Department Name", "Product Name", "Replacement Cost"}, loCls.GetCmbByField("RCD").Select(Function(x) x.CVALUE))
        ' A company without audited fields gives an empty list rather than an error.
        Assert.Empty(loCls.GetCmbByField("ZZZ"))
        ' With no filters all four rows come back, A0002 twice because it changed two fields.
        Assert.Equal({"A0001 Product Name", "A0002 Product Name", "A0002 Replacement Cost", "A0003 Department Name"}, Audit())
        ' The filters combine: A0001 is left out by the action list (it is an add) and A0003 by
        ' the group (department rows are in ORG, as the reference test below shows).
        Assert.Equal({"A0002 Product Name", "A0002 Replacement Cost"}, Audit("GSM", "U,D"))
        ' The two-day range covers only the edit of PRD01.
        Assert.Equal({"A0002 Product Name", "A0002 Replacement Cost"}, Audit(pcFrom:="20260111", pcTo:="20260112"))

        ' LIKE mode lets "P002|%" match the deleted department's key; its new value is empty
        ' because the row was deleted.
        Dim loRows = loCls.GetAuditHistoryByPK(New ParameterDTO With {.CCOMPANY_ID = "RCD", .CTABLE_ID = "GSM_DEPARTMENT", .CFILTER_MODE = "LIKE", .CPK_FILTER = "P002|%"})
        Assert.Equal(("Department", "Administrator", "Finance", ""), (loRows.Single().CTABLE_NAME, loRows.Single().CUSER_NAME, loRows.Single().COLD_VALUE, loRows.Single().CNEW_VALUE))
        ' Without a filter mode the full key matches PRD01's add and its two field edits.
        Assert.Equal(3, loCls.GetAuditHistoryByPK(New ParameterDTO With {.CCOMPANY_ID = "RCD", .CTABLE_ID = "GSM_PRODUCT", .CPK_FILTER = "RCD|PRD01"}).Count)
        ' Here "%" is not a wildcard, so the key matches nothing.
        Assert.Empty(loCls.GetAuditHistoryByPK(New ParameterDTO With {.CCOMPANY_ID = "RCD", .CTABLE_ID = "GSM_PRODUCT", .CPK_FILTER = "RCD|%"}))
    End Sub

    <Fact>
    Public Sub ChangesLog_ByProgramAndDates_AndByKeyOrReferenceValues()
        Dim loCls As New GSI00200Cls()
        Assert.Contains("GS", loCls.getListCombo(New GSI00200DTO).Select(Function(x) x.cCodeModule))
        Dim loRows = loCls.getGridList(New GSI00200DTO With {.cCompanyId = "RCD", .cProgramId = "GSM04300"})
        ' Rows come back in audit-date order, so index 2 is the second field of the edit.
        Assert.Equal({"20260110 09:00:00", "20260112 10:00:00", "20260112 10:00:00"}, loRows.Select(Function(x) x.cAuditDate))
        Assert.Equal(("U", "NREPLACEMENT_COST", "100", "120"), (loRows(2).cActionFlag, loRows(2).cFieldId, loRows(2).cOldValue, loRows(2).cNewValue))
        ' A date range with no program id still narrows the list to the single change in that
        ' range.
        Assert.Single(loCls.getGridList(New GSI00200DTO With {.cCompanyId = "RCD", .cFromDate = "20260113", .cToDate = "20260131"}))

        ' The key list is padded with an empty string and Nothing; those entries do not drop any
        ' of PRD01's three rows.
        Dim loParam As New GSI00200DTO With {.cCompanyId = "RCD", .cKeyValues = New List(Of String) From {"RCD", "PRD01", "", Nothing}}
        Assert.Equal({"A0001", "A0002", "A0002"}, loCls.getGridByReference(loParam).Select(Function(x) x.CRECID))
        loParam = New GSI00200DTO With {.cCompanyId = "RCD", .cGroupId = "ORG", .cReferenceValues = New List(Of String) From {"D01"}}
        Assert.Equal("Finance", loCls.getGridByReference(loParam).Single().COLD_VALUE)
        ' The same reference in another group finds nothing, so the group is part of the match.
        loParam.cGroupId = "GSM"
        Assert.Empty(loCls.getGridByReference(loParam))
    End Sub

    <Fact>
    Public Sub ApprovalLog_ByModuleActivityUserDates_AndByReference()
        Dim loCls As New GSI01100Cls()
        Dim loParam As New GSI01100DTO With {.cCompanyId = "RCD", .cLangId = "en", .cModule = "BPM"}
        Assert.Equal("Property Management", loCls.getComboList(loParam).Single(Function(x) x.cCode = "BPM").cDescription)
        Dim loRows = loCls.getLogByModule(loParam)
        ' Both approvals come back, in reference order.
        Assert.Equal({"P001", "P002"}, loRows.Select(Function(x) x.cReference_No))
        Assert.Equal(("Property Activation", "R01", "Property activated", #2026-02-05 14:00:00#), (loRows(1).cApproval_Desc, loRows(1).cReason_Code, loRows(1).cReason_Desc, loRows(1).dApproval_Date))
        loParam.cFromDate = "20260203"
        Assert.Equal({"P002"}, loCls.getLogByModule(loParam).Select(Function(x) x.cReference_No))
        ' BP00100 is P001's approval code, and the from-date still set above already excludes
        ' P001, so the filters together leave nothing.
        loParam.cApprovalCode = "BP00100"
        Assert.Empty(loCls.getLogByModule(loParam))
        Assert.Empty(loCls.getLogByModule(New GSI01100DTO With {.cCompanyId = "RCD", .cModule = "BPM", .cUserId = "nobody"}))

        Assert.Equal("BP00100", loCls.getLogByReference(New GSI01100DTO With {.cCompanyId = "RCD", .cReferenceNo = "P001"}).Single().cApproval_Code)
        ' A reference query without a reference number lists nothing.
        Assert.Empty(loCls.getLogByReference(New GSI01100DTO With {.cCompanyId = "RCD"}))
    End Sub

End Class
