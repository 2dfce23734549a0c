Imports R_BackEnd
Imports GSM04300Back
Imports GSM04300Common

''' <summary>
''' Tests of GSM04300 through GSM04300Cls on the loaded database, company G43 of the fixture,
''' with the mistakes the database or the class refuses.
''' </summary>
Public Class GSM043BackTests
    Implements IClassFixture(Of GSM043Fixture)

    ''' <summary>
    ''' xUnit builds a new test object for each fact, so this instance of the class under test is
    ''' never shared between facts.
    ''' </summary>
    Private ReadOnly _Cls As New GSM04300Cls()

    Public Sub New()
        ' Puts ZP1 and ZP2 back as the fixture made them before each fact, so no fact sees the
        ' changes of another.
        GSM043Fixture.AddProducts()
    End Sub

    ''' <summary>
    ''' Company G43, user ztest and the given product; the product is passed empty where it does not
    ''' matter, as for the currency.
    ''' </summary>
    Private Shared Function Key(pcProductId As String) As GSM04300DTO
        Return New GSM04300DTO With {.cCompanyId = GSM043Fixture.COMPANY, .cProductId = pcProductId, .cUserId = "ztest"}
    End Function

    <Fact>
    Public Sub Product_ListGetAddEditDelete_RefusesADuplicate()
        ' Assert.Equal compares the sequences in order, so the list must come back with ZP1 before
        ' ZP2.
        Assert.Equal({"ZP1 Hammer", "ZP2 Wrench"}, _Cls.GetHeaderDataList("G43").Select(Function(x) x.CPRODUCT_ID & " " & x.CPRODUCT_NAME))
        Dim loOld = _Cls.R_GetRecord(New GSM04300ConDTO With {.cCompanyId = "G43", .cProductId = "ZP1"})
        ' Stock, Tools and Hand tools are the names of the fixture's ZJ1, ZC1 and ZS1 rows; the 5
        ' matches ZP1's on-hand quantity.
        Assert.Equal("Stock Tools Hand tools PCS 5", String.Join(" ", loOld.cJrnGrpName, loOld.cCategoryDesc, loOld.cSCategoryDesc, loOld.cPurchaseUnit, CInt(loOld.nAvailInFut)))

        Dim loNew As New GSM04300ConDTO With {.cCompanyId = "G43", .cProductId = "ZP3", .cProductName = "Saw", .cProductNameAlias = "Saw", .cJrnGrpCode = "ZJ1",
                                              .cCategoryCode = "ZC1", .cUnit1 = "PCS", .iPurchaseUnit = 1, .nYieldPCT = 100, .lTaxFlag = True, .cTaxCode1 = "ZT1",
                                              .lActiveFlag = True, .oPhoto = {1, 2, 3}, .cUserId = "ztest"}
        _Cls.R_Save(loNew, eCRUDMode.AddMode)
        ' Adding the same product again must fail; ThrowsAny accepts any exception type, whichever
        ' layer refuses it.
        Assert.ThrowsAny(Of Exception)(Sub() _Cls.R_Save(loNew, eCRUDMode.AddMode))
        loNew.cProductName = "Hand saw"
        _Cls.R_Save(loNew, eCRUDMode.EditMode)
        Dim loSaved = _Cls.R_GetRecord(loNew)
        ' The tax name comes from ZT1, the creating company is stored as G43 though the DTO sets
        ' none, and the updater is the DTO's user.
        Assert.Equal("Hand saw Tax one G43 ztest", String.Join(" ", loSaved.cProductName, loSaved.cTaxName1, GSM043Fixture.Scalar("SELECT CCREATED_COMPANY_ID FROM GSM_PRODUCT WHERE CPRODUCT_ID = 'ZP3'"), loSaved.cUpdateBy))
        Assert.Equal(New Byte() {1, 2, 3}, loSaved.oPhoto)
        _Cls.R_Delete(loNew)
        Assert.Null(_Cls.R_GetRecord(loNew))
    End Sub

    <Fact>
    Public Sub Deactivate_TurnsTheShownFlag()
        Dim loKey = Key("ZP2")
        ' The flag passed is the one shown; the stored flag becomes its opposite, so True
        ' deactivates and False, on the next call, activates again.
        loKey.lActiveFlag = True
        _Cls.Deactivate(loKey)
        Assert.False(CBool(GSM043Fixture.Scalar("SELECT LACTIVE_FLAG FROM GSM_PRODUCT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'")))
        loKey.lActiveFlag = False
        _Cls.Deactivate(loKey)
        Assert.True(CBool(GSM043Fixture.Scalar("SELECT LACTIVE_FLAG FROM GSM_PRODUCT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'")))
    End Sub

    ''' <summary>
    ''' A product ID of another company keeps its creator, its units and its UPC; stock locks the
    ''' replacement cost, a movement the journal group and units.
    ''' </summary>
    <Fact>
    Public Sub FieldChecks_FollowTheCreatorStockAndMovements()
        ' IDR is the fixture's CLOCAL_CURRENCY of company G43.
        Assert.Equal("IDR", _Cls.GetCurrency(Key("")).CLOCAL_CURRENCY_CODE)
        Assert.Null(_Cls.CheckEnabledPrdctName(Key("ZNEW")))
        ' PRD001 is not the fixture's; the loaded database holds it as created by company RCD.
        Assert.Equal("RCD", _Cls.CheckEnabledPrdctName(Key("PRD001")).CCREATED_COMPANY_ID)
        Dim loUnits = _Cls.PrdctIdLostFocus(Key("PRD001"))
        Assert.Equal("8990001 PCS BOX 12", String.Join(" ", loUnits.cUpc, loUnits.cUnit1, loUnits.cUnit2, CInt(loUnits.nConvFactor1)))
        Assert.Null(_Cls.PrdctIdLostFocus(Key("ZNEW")))
        ' ZP1 has 5 on hand and a last move date, ZP2 neither, so each check gives 1 for ZP1 and 0
        ' for ZP2.
        Assert.Equal({1, 0}, {_Cls.CheckEnabledRpclmntCost(Key("ZP1")), _Cls.CheckEnabledRpclmntCost(Key("ZP2"))})
        Assert.Equal({1, 0}, {_Cls.CheckJournalGroup(Key("ZP1")), _Cls.CheckJournalGroup(Key("ZP2"))})
    End Sub

    <Fact>
    Public Sub RequestMasters_TakeTheProductOnce()
        Dim loPar = Key("ZP2")
        loPar.cDeptCode = "ZD1"
        loPar.cReqMasterCode = "ZR1"
        _Cls.AddSRReqMaster(loPar)
        ' The same product on the same request master a second time must fail.
        Assert.ThrowsAny(Of Exception)(Sub() _Cls.AddSRReqMaster(loPar))
        loPar.cReqMasterCode = "ZQ1"
        _Cls.AddPJReqMaster(loPar)
        Assert.Equal("ZR1 ZQ1", String.Join(" ", GSM043Fixture.Scalar("SELECT CREQUEST_CODE FROM ICM_REQUEST_MASTER_DT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'"),
                                                GSM043Fixture.Scalar("SELECT CREQUEST_CODE FROM PJM_REQUEST_MASTER_DT WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'")))
    End Sub

    ''' <summary>
    ''' The import batch as R_ProcessAndUploadBack runs it: a new product is added, an existing one
    ''' renamed, a row without a name is written as the error of its sequence.
    ''' </summary>
    <Fact>
    Public Sub Import_AddsAndUpdatesAndReportsARowWithoutName()
        ' One item is expected from GetJrnCat; its category list holds the category ZC1 and the
        ' sub-category ZS1 alike.
        Assert.Equal({"ZJ1 ZJ2", "ZC1 ZS1"}, _Cls.GetJrnCat("G43").Select(Function(x) String.Join(" ", x.Journal.Select(Function(j) j.CJRNGRP_CODE))).
                     Concat(_Cls.GetJrnCat("G43").Select(Function(x) String.Join(" ", x.Category.Select(Function(c) c.CCATEGORY_CODE)))))
        ' A new GUID for each run keeps this batch's error rows apart from any other; format N has
        ' no hyphens.
        Dim loKey As New R_UploadAndProcessKey With {.COMPANY_ID = "G43", .USER_ID = "ztest", .KEY_GUID = Guid.NewGuid().ToString("N")}
        ' A new product, a rename of ZP2 with another journal group, and ZP8 without a name.
        Dim loRows As New List(Of GSM04300CommonDTO) From {
            New GSM04300CommonDTO With {.CPRODUCT_ID = "ZP9", .CPRODUCT_NAME = "Drill", .CUNIT1 = "PCS", .CJRNGRP_CODE = "ZJ1", .CCATEGORY_CODE = "ZC1", .CSCATEGORY_CODE = "ZS1"},
            New GSM04300CommonDTO With {.CPRODUCT_ID = "ZP2", .CPRODUCT_NAME = "Big wrench", .CUNIT1 = "PCS", .CJRNGRP_CODE = "ZJ2", .CCATEGORY_CODE = "ZC1"},
            New GSM04300CommonDTO With {.CPRODUCT_ID = "ZP8", .CUNIT1 = "PCS"}}
        R_ProcessAndUploadBack.R_UploadData(New R_UploadData With {.Key = loKey, .SEQ_NO = 1, .DATA = R_Utility.Serialize(loRows)})
        ' The class is named by string, and its batch process runs with no user parameters.
        R_ProcessAndUploadBack.R_ProcessData(New R_UploadCommand With {.Key = loKey, .UploadType = eUploadType.BatchProcess, .ClassName = "GSM04300Back.GSM04300Cls",
                                                                       .UserParameters = New List(Of R_KeyValue)})
        Assert.Equal({"ZP1 Hammer", "ZP2 Big wrench", "ZP9 Drill"}, _Cls.GetHeaderDataList("G43").Select(Function(x) x.CPRODUCT_ID & " " & x.CPRODUCT_NAME))
        ' The sequence is 3, the row's place in the list, not the chunk's SEQ_NO; Scalar reads
        ' only the first row, so one error is expected.
        Assert.Equal("3 Product ID and name are required", String.Join(" ", GSM043Fixture.Scalar("SELECT ISEQ_NO FROM GST_UPLOAD_ERROR_STATUS WHERE CKEY_GUID = '" & loKey.KEY_GUID & "'"),
                                                                      GSM043Fixture.Scalar("SELECT CERROR_MESSAGE FROM GST_UPLOAD_ERROR_STATUS WHERE CKEY_GUID = '" & loKey.KEY_GUID & "'")))
    End Sub

    <Fact>
    Public Sub Report_FiltersJournalGroupRangeAndInactive()
        GSM043Fixture.Execute("UPDATE GSM_PRODUCT SET LACTIVE_FLAG = 0 WHERE CCOMPANY_ID = 'G43' AND CPRODUCT_ID = 'ZP2'")
        ' An Indonesian name for ZP1 only, to show the language switch.
        GSM043Fixture.Execute("INSERT INTO GSB_TRANSLATE (CCOMPANY_ID, CTABLE_NAME, CLANG_ID, CKEY_ID, CTRANSLATION) VALUES ('G43', 'GSM_PRODUCT', 'id', 'ZP1', 'Palu')")
        ' Arguments: journal group, product ID range from and to, 1 to include inactive products,
        ' and language ID.
        Dim Ids = Function(pcJrn As String, pcFr As String, pcTo As String, piInactive As Integer, pcLang As String) String.Join(" ",
            _Cls.GetDataReport("G43", pcJrn, pcFr, pcTo, piInactive, pcLang).Select(Function(x) x.CPRODUCT_ID & "/" & x.CPRODUCT_NAME))
        ' 0 drops the inactive ZP2; empty filters mean all.
        Assert.Equal("ZP1/Hammer", Ids("", "", "", 0, "en"))
        ' ZP2 has no translation and keeps its name.
        Assert.Equal("ZP1/Palu ZP2/Wrench", Ids("", "", "", 1, "id"))
        Assert.Equal("ZP2/Wrench", Ids("ZJ2", "", "", 1, "en"))
        Assert.Equal("ZP2/Wrench", Ids("", "ZP2", "ZP9", 1, "en"))
    End Sub
End Class
