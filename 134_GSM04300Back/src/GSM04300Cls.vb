Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports GSM04300Common

''' <summary>
''' Business object of the products (GSM_PRODUCT, keyed by company and product ID): the list and
''' report streamed to GSM04300, the record's get, add, edit and delete, the field checks, activate
''' and deactivate, adding a product to an SR (ICM_REQUEST_MASTER_DT) or PR/PJ
''' (PJM_REQUEST_MASTER_DT) request master, and the batch of the product import (GSM043001).
''' A product ID taken over from another company keeps the company that first created it
''' (CCREATED_COMPANY_ID), which alone may rename it.
''' </summary>
Public Class GSM04300Cls
    Inherits R_BusinessObject(Of GSM04300ConDTO)
    Implements R_IBatchProcess

    ''' <summary>
    ''' The columns of GSM_PRODUCT that the screen saves, and the GSM04300ConDTO member of each.
    ''' </summary>
    Private Shared ReadOnly _Saved As String(,) = {
        {"CPRODUCT_NAME", "cProductName"}, {"CPRODUCT_NAME_ALIAS", "cProductNameAlias"}, {"CJRNGRP_CODE", "cJrnGrpCode"},
        {"CCATEGORY_CODE", "cCategoryCode"}, {"CSCATEGORY_CODE", "cSCategoryCode"}, {"CUNIT1", "cUnit1"}, {"CUNIT2", "cUnit2"},
        {"CUNIT3", "cUnit3"}, {"NCONV_FACTOR1", "nConvFact1"}, {"NCONV_FACTOR2", "nConvFact2"}, {"IPURCHASE_UNIT", "iPurchaseUnit"},
        {"CUNIT_STAKE", "cUnitStake"}, {"NCONV_FACTOR_STAKE", "nConvFactStake"}, {"CUNIT_RECIPE", "cUnitRecipe"},
        {"NCONV_FACTOR_RECIPE", "nConvFactRecipe"}, {"NYIELD_PCT", "nYieldPCT"}, {"ILEAD_TIME", "iLeadTime"},
        {"NQTY_MINIMUM", "nQtyMinimum"}, {"NQTY_MAXIMUM", "nQtyMaximum"}, {"NQTY_REORDER", "nQtyReorder"}, {"LTAX_FLAG", "lTaxFlag"},
        {"CTAX_CODE1", "cTaxCode1"}, {"CTAX_CODE2", "cTaxCode2"}, {"LIN_FLAG", "lInFlag"}, {"LOUT_FLAG", "lOutFlag"},
        {"LBUY_FLAG", "lBuyFlag"}, {"OPHOTO", "oPhoto"}, {"CUPC", "cUpc"}, {"LACTIVE_FLAG", "lActiveFlag"},
        {"NREPLACEMENT_COST", "nReplacementCost"}}

    ''' <summary>
    ''' The columns the screen only shows: stock figures, last activity and the audit columns.
    ''' </summary>
    Private Shared ReadOnly _Shown As String(,) = {
        {"CCOMPANY_ID", "cCompanyId"}, {"CPRODUCT_ID", "cProductId"}, {"NQTY_ONHAND", "nQtyOnHand"}, {"NQTY_PREIN", "nQtyPreIn"},
        {"NQTY_PREOUT", "nQtyPreOut"}, {"NQTY_RESERVE", "nQtyReserve"}, {"NQTY_ORDER", "nQtyOrder"}, {"NVALUE_ONHAND", "nValueOnHand"},
        {"CLAST_PURCHASE_DATE", "cLastPurchaseDate"}, {"NLAST_PURCHASE_PRICE", "nLastPurchasePrice"},
        {"CLAST_RECEIVED_DATE", "cLastReceivedDate"}, {"NLAST_RECEIVED_PRICE", "nLastReceivedPrice"},
        {"CLAST_ISSUE_DATE", "cLastIssueDate"}, {"NLAST_ISSUE_COST", "nLastIssueCost"}, {"CLAST_STAKE_DATE", "cLastStakeDate"},
        {"CLAST_MOVE_DATE", "cLastMoveDate"}, {"CLAST_RECALCULATE_BY", "cLastRecalculateBy"},
        {"CLAST_RECALCULATE_DATE", "cLastRecalculateDate"}, {"CCREATE_BY", "cCreateBy"}, {"DCREATE_DATE", "dCreateDate"},
        {"CUPDATE_BY", "cUpdateBy"}, {"DUPDATE_DATE", "dUpdateDate"}}

    ''' <summary>
    ''' Reads only the ID, name and active flag of each product of the company, ordered by ID.
    ''' </summary>
    Public Function GetHeaderDataList(pcCompanyId As String) As List(Of GSM04300StreamDTO)
        Return R_Utility.R_ConvertTo(Of GSM04300StreamDTO)(_Query("SELECT CPRODUCT_ID, CPRODUCT_NAME, LACTIVE_FLAG FROM GSM_PRODUCT (NOLOCK) " &
                                                                  "WHERE CCOMPANY_ID = @CCOMPANY_ID ORDER BY CPRODUCT_ID", "@CCOMPANY_ID", pcCompanyId)).ToList()
    End Function

    ''' <summary>
    ''' One row holding the company's stock journal groups (type 3) in Journal and its product
    ''' categories and sub-categories (item 21) in Category, which the import's preview names.
    ''' </summary>
    Public Function GetJrnCat(pcCompanyId As String) As List(Of GSM04300StreamDTO)
        Dim loRtn As New GSM04300StreamDTO
        ' The company's journal groups of type '3', as code and name.
        loRtn.Journal = R_Utility.R_ConvertTo(Of GSM04300StreamDTO)(_Query("SELECT CJRNGRP_CODE, CJRNGRP_NAME FROM GSM_JOURNAL_GROUP (NOLOCK) " &
                                                                           "WHERE CCOMPANY_ID = @CCOMPANY_ID AND CJRNGRP_TYPE = '3'", "@CCOMPANY_ID", pcCompanyId)).ToList()
        ' Categories of item '21' of both kinds; CCATEGORY_TYPE tells them apart, as the display
        ' and report joins read 'C' for a category and 'S' for a sub-category.
        loRtn.Category = R_Utility.R_ConvertTo(Of GSM04300StreamDTO)(_Query("SELECT CCATEGORY_CODE, CCATEGORY_DESC, CCATEGORY_TYPE FROM GSM_CATEGORY (NOLOCK) " &
                                                                            "WHERE CCOMPANY_ID = @CCOMPANY_ID AND CCATEGORY_ITEM = '21'", "@CCOMPANY_ID", pcCompanyId)).ToList()
        ' Both lists ride on a single element, so the caller receives them in one row.
        Return New List(Of GSM04300StreamDTO) From {loRtn}
    End Function

    ''' <summary>
    ''' The products of the print (GSM043004): one journal group when pcJrnGrpCode is given, the
    ''' IDs from pcFrCode to pcToCode where given, inactive ones only when piwInactive is 1, the name
    ''' in the language pcLanguageId where GSM05005 holds a translation.
    ''' </summary>
    Public Function GetDataReport(pcCompanyId As String, pcJrnGrpCode As String, pcFrCode As String, pcToCode As String,
                                  piwInactive As Integer, pcLanguageId As String) As List(Of GSM04300ReportDTO)
        ' Each optional filter becomes "" when Nothing, and (@X = '' OR ...) then lets every row
        ' through; GetDataReport(co, Nothing, "A", "", 0, Nothing) lists active products with IDs
        ' from "A" upward. Active rows always pass and inactive ones join when piwInactive is 1.
        ' The purchase unit is CUNIT2 for IPURCHASE_UNIT 2, CUNIT3 for 3 and CUNIT1 for any other
        ' value; the name comes from the GSB_TRANSLATE row keyed by the product ID alone, falling
        ' back to CPRODUCT_NAME.
        Return R_Utility.R_ConvertTo(Of GSM04300ReportDTO)(_Query(
            "SELECT P.CPRODUCT_ID, ISNULL(T.CTRANSLATION, P.CPRODUCT_NAME) AS CPRODUCT_NAME, P.CPRODUCT_NAME_ALIAS, P.CJRNGRP_CODE, J.CJRNGRP_NAME, " &
            "P.CCATEGORY_CODE, C.CCATEGORY_DESC, P.CSCATEGORY_CODE, S.CCATEGORY_DESC AS CSCATEGORY_DESC, P.CUNIT1, P.CUNIT2, P.CUNIT3, " &
            "P.NCONV_FACTOR1, P.NCONV_FACTOR2, P.CUNIT_STAKE, P.CUNIT_RECIPE, P.CUPC, P.ILEAD_TIME, P.CTAX_CODE1, P.CTAX_CODE2, " &
            "P.LIN_FLAG, P.LOUT_FLAG, P.LBUY_FLAG, P.NQTY_MINIMUM, P.NQTY_MAXIMUM, P.NQTY_ONHAND, P.NQTY_ORDER, P.NQTY_PREIN, " &
            "P.NQTY_RESERVE, P.NQTY_PREOUT, P.NREPLACEMENT_COST, P.LACTIVE_FLAG, P.NCONV_FACTOR_STAKE, P.NCONV_FACTOR_RECIPE, P.NYIELD_PCT, P.NQTY_REORDER, " &
            "CASE P.IPURCHASE_UNIT WHEN 2 THEN P.CUNIT2 WHEN 3 THEN P.CUNIT3 ELSE P.CUNIT1 END AS CPURCHASE_UNIT, T1.CTAX_NAME AS CTAX_NAME1, T2.CTAX_NAME AS CTAX_NAME2, " &
            "P.OPHOTO, P.CCREATE_BY, P.DCREATE_DATE, P.CUPDATE_BY, P.DUPDATE_DATE, P.NVALUE_ONHAND, P.CLAST_PURCHASE_DATE, P.NLAST_PURCHASE_PRICE, " &
            "P.CLAST_RECEIVED_DATE, P.NLAST_RECEIVED_PRICE, P.CLAST_ISSUE_DATE, P.NLAST_ISSUE_COST, P.CLAST_STAKE_DATE, P.CLAST_MOVE_DATE " &
            "FROM GSM_PRODUCT P (NOLOCK) " &
            "LEFT JOIN GSM_JOURNAL_GROUP J (NOLOCK) ON J.CCOMPANY_ID = P.CCOMPANY_ID AND J.CJRNGRP_TYPE = '3' AND J.CJRNGRP_CODE = P.CJRNGRP_CODE " &
            "LEFT JOIN GSM_CATEGORY C (NOLOCK) ON C.CCOMPANY_ID = P.CCOMPANY_ID AND C.CCATEGORY_ITEM = '21' AND C.CCATEGORY_TYPE = 'C' AND C.CCATEGORY_CODE = P.CCATEGORY_CODE " &
            "LEFT JOIN GSM_CATEGORY S (NOLOCK) ON S.CCOMPANY_ID = P.CCOMPANY_ID AND S.CCATEGORY_ITEM = '21' AND S.CCATEGORY_TYPE = 'S' AND S.CCATEGORY_CODE = P.CSCATEGORY_CODE " &
            "LEFT JOIN GSM_TAX T1 (NOLOCK) ON T1.CCOMPANY_ID = P.CCOMPANY_ID AND T1.CTAX_CODE = P.CTAX_CODE1 " &
            "LEFT JOIN GSM_TAX T2 (NOLOCK) ON T2.CCOMPANY_ID = P.CCOMPANY_ID AND T2.CTAX_CODE = P.CTAX_CODE2 " &
            "LEFT JOIN GSB_TRANSLATE T (NOLOCK) ON T.CCOMPANY_ID = P.CCOMPANY_ID AND T.CTABLE_NAME = 'GSM_PRODUCT' AND T.CLANG_ID = @CLANG_ID AND T.CKEY_ID = P.CPRODUCT_ID " &
            "WHERE P.CCOMPANY_ID = @CCOMPANY_ID AND (@CJRNGRP_CODE = '' OR P.CJRNGRP_CODE = @CJRNGRP_CODE) " &
            "AND (@CFR_CODE = '' OR P.CPRODUCT_ID >= @CFR_CODE) AND (@CTO_CODE = '' OR P.CPRODUCT_ID <= @CTO_CODE) " &
            "AND (P.LACTIVE_FLAG = 1 OR @IWINACTIVE = 1) ORDER BY P.CCATEGORY_CODE, P.CPRODUCT_ID",
            "@CCOMPANY_ID", pcCompanyId, "@CJRNGRP_CODE", If(pcJrnGrpCode, ""), "@CFR_CODE", If(pcFrCode, ""), "@CTO_CODE", If(pcToCode, ""),
            "@IWINACTIVE", piwInactive, "@CLANG_ID", If(pcLanguageId, ""))).ToList()
    End Function

    Public Function GetCurrency(poParam As GSM04300DTO) As GSM04300DTO
        ' A missing company yields "", and a NULL currency also yields "" through _Text.
        Dim loTable As DataTable = _Query("SELECT CLOCAL_CURRENCY FROM SAM_COMPANIES (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", poParam.cCompanyId)
        Return New GSM04300DTO With {.cCompanyId = poParam.cCompanyId,
                                     .CLOCAL_CURRENCY_CODE = If(loTable.Rows.Count = 0, "", _Text(loTable.Rows(0)(0)))}
    End Function

    ''' <summary>
    ''' Turns the product's active flag to the opposite of lActiveFlag, the flag the screen shows.
    ''' </summary>
    Public Sub Deactivate(poParam As GSM04300DTO)
        ' The stored flag is the negation of the incoming one: lActiveFlag True stores False and
        ' False stores True. Only this company's row changes.
        _Execute("UPDATE GSM_PRODUCT SET LACTIVE_FLAG = @LACTIVE_FLAG WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPRODUCT_ID = @CPRODUCT_ID",
                 "@LACTIVE_FLAG", Not poParam.lActiveFlag, "@CCOMPANY_ID", poParam.cCompanyId, "@CPRODUCT_ID", poParam.cProductId)
    End Sub

    ''' <summary>
    ''' The company that first created the product ID, in any company, or Nothing for a new ID.
    ''' </summary>
    Public Function CheckEnabledPrdctName(poParam As GSM04300DTO) As GSM04300DTO
        ' There is no company filter: the earliest-created row of this product ID in any company
        ' decides, and its CCREATED_COMPANY_ID is taken as the creator. R_Saving calls this before
        ' its insert, so the new row is not yet counted.
        Dim loTable As DataTable = _Query("SELECT TOP 1 CCREATED_COMPANY_ID FROM GSM_PRODUCT (NOLOCK) WHERE CPRODUCT_ID = @CPRODUCT_ID ORDER BY DCREATE_DATE",
                                          "@CPRODUCT_ID", poParam.cProductId)
        If loTable.Rows.Count = 0 Then Return Nothing
        Return New GSM04300DTO With {.cProductId = poParam.cProductId, .CCREATED_COMPANY_ID = _Text(loTable.Rows(0)(0))}
    End Function

    ''' <summary>
    ''' UPC, photo and units of the product ID as its creating company holds them, or Nothing.
    ''' </summary>
    Public Function PrdctIdLostFocus(poParam As GSM04300DTO) As GSM04300DTO
        ' Across all companies, the creator's own row (CCOMPANY_ID equal to CCREATED_COMPANY_ID)
        ' sorts first; when there is none, another company's row is taken. FirstOrDefault gives
        ' Nothing for an unknown ID.
        Return R_Utility.R_ConvertTo(Of GSM04300DTO)(_Query(
            "SELECT TOP 1 CPRODUCT_ID AS cProductId, CUPC AS cUpc, OPHOTO AS oPhoto, CUNIT1 AS cUnit1, CUNIT2 AS cUnit2, CUNIT3 AS cUnit3, " &
            "NCONV_FACTOR1 AS nConvFactor1, NCONV_FACTOR2 AS nConvFactor2, IPURCHASE_UNIT AS iPurchaseUnit FROM GSM_PRODUCT (NOLOCK) " &
            "WHERE CPRODUCT_ID = @CPRODUCT_ID ORDER BY CASE WHEN CCOMPANY_ID = CCREATED_COMPANY_ID THEN 0 ELSE 1 END",
            "@CPRODUCT_ID", poParam.cProductId)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' 1 when the company's product has stock on hand, whose replacement cost then stays; else 0.
    ''' </summary>
    Public Function CheckEnabledRpclmntCost(poParam As GSM04300DTO) As Integer
        ' Rows.Count is the answer: the company and product key matches at most one row, and that
        ' row counts only when NQTY_ONHAND is not zero.
        Return _Query("SELECT CPRODUCT_ID FROM GSM_PRODUCT (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPRODUCT_ID = @CPRODUCT_ID AND NQTY_ONHAND <> 0",
                      "@CCOMPANY_ID", poParam.cCompanyId, "@CPRODUCT_ID", poParam.cProductId).Rows.Count
    End Function

    ''' <summary>
    ''' 1 when the company's product has had a stock movement, whose journal group and units then
    ''' stay; else 0.
    ''' </summary>
    Public Function CheckJournalGroup(poParam As GSM04300DTO) As Integer
        ' Follows the same counting pattern as CheckEnabledRpclmntCost; a NULL or empty
        ' CLAST_MOVE_DATE means no movement and gives 0.
        Return _Query("SELECT CPRODUCT_ID FROM GSM_PRODUCT (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPRODUCT_ID = @CPRODUCT_ID AND ISNULL(CLAST_MOVE_DATE, '') <> ''",
                      "@CCOMPANY_ID", poParam.cCompanyId, "@CPRODUCT_ID", poParam.cProductId).Rows.Count
    End Function

    Public Sub AddSRReqMaster(poParam As GSM04300DTO)
        _AddReqMaster("ICM_REQUEST_MASTER_DT", poParam)
    End Sub

    Public Sub AddPJReqMaster(poParam As GSM04300DTO)
        _AddReqMaster("PJM_REQUEST_MASTER_DT", poParam)
    End Sub

    ''' <summary>
    ''' pcTable is placed into the SQL text as is, while every value goes as a parameter; both
    ''' callers pass a fixed table name. The user and the server time stamp the new line.
    ''' </summary>
    Private Shared Sub _AddReqMaster(pcTable As String, poParam As GSM04300DTO)
        _Execute("INSERT INTO " & pcTable & " (CCOMPANY_ID, CDEPT_CODE, CREQUEST_CODE, CPRODUCT_ID, CCREATE_BY, DCREATE_DATE) " &
                 "VALUES (@CCOMPANY_ID, @CDEPT_CODE, @CREQUEST_CODE, @CPRODUCT_ID, @CUSER_ID, GETDATE())",
                 "@CCOMPANY_ID", poParam.cCompanyId, "@CDEPT_CODE", poParam.cDeptCode, "@CREQUEST_CODE", poParam.cReqMasterCode,
                 "@CPRODUCT_ID", poParam.cProductId, "@CUSER_ID", poParam.cUserId)
    End Sub

    Protected Overrides Function R_Display(poEntity As GSM04300ConDTO) As GSM04300ConDTO
        ' Builds the column list from both maps, as "P.CPRODUCT_NAME AS cProductName, ...,
        ' P.DUPDATE_DATE AS dUpdateDate"; each alias is the DTO member name from the map's second
        ' column.
        Dim lcColumns As String = String.Join(", ", Enumerable.Range(0, _Saved.GetLength(0)).Select(Function(i) "P." & _Saved(i, 0) & " AS " & _Saved(i, 1)).
                                              Concat(Enumerable.Range(0, _Shown.GetLength(0)).Select(Function(i) "P." & _Shown(i, 0) & " AS " & _Shown(i, 1))))
        ' nAvailInFut is on hand plus ordered plus pre-in, less reserved and pre-out: 10 + 5 + 2 -
        ' 3 - 1 = 13. The lookups are LEFT JOINs, so a missing group, category or tax gives NULL
        ' names without dropping the product. FirstOrDefault returns Nothing when the company
        ' lacks the product, which R_BatchProcess reads as a new one.
        Return R_Utility.R_ConvertTo(Of GSM04300ConDTO)(_Query(
            "SELECT " & lcColumns & ", J.CJRNGRP_NAME AS cJrnGrpName, C.CCATEGORY_DESC AS cCategoryDesc, S.CCATEGORY_DESC AS cSCategoryDesc, " &
            "T1.CTAX_NAME AS cTaxName1, T2.CTAX_NAME AS cTaxName2, " &
            "CASE P.IPURCHASE_UNIT WHEN 2 THEN P.CUNIT2 WHEN 3 THEN P.CUNIT3 ELSE P.CUNIT1 END AS cPurchaseUnit, " &
            "P.NQTY_ONHAND + P.NQTY_ORDER + P.NQTY_PREIN - P.NQTY_RESERVE - P.NQTY_PREOUT AS nAvailInFut " &
            "FROM GSM_PRODUCT P (NOLOCK) " &
            "LEFT JOIN GSM_JOURNAL_GROUP J (NOLOCK) ON J.CCOMPANY_ID = P.CCOMPANY_ID AND J.CJRNGRP_TYPE = '3' AND J.CJRNGRP_CODE = P.CJRNGRP_CODE " &
            "LEFT JOIN GSM_CATEGORY C (NOLOCK) ON C.CCOMPANY_ID = P.CCOMPANY_ID AND C.CCATEGORY_ITEM = '21' AND C.CCATEGORY_TYPE = 'C' AND C.CCATEGORY_CODE = P.CCATEGORY_CODE " &
            "LEFT JOIN GSM_CATEGORY S (NOLOCK) ON S.CCOMPANY_ID = P.CCOMPANY_ID AND S.CCATEGORY_ITEM = '21' AND S.CCATEGORY_TYPE = 'S' AND S.CCATEGORY_CODE = P.CSCATEGORY_CODE " &
            "LEFT JOIN GSM_TAX T1 (NOLOCK) ON T1.CCOMPANY_ID = P.CCOMPANY_ID AND T1.CTAX_CODE = P.CTAX_CODE1 " &
            "LEFT JOIN GSM_TAX T2 (NOLOCK) ON T2.CCOMPANY_ID = P.CCOMPANY_ID AND T2.CTAX_CODE = P.CTAX_CODE2 " &
            "WHERE P.CCOMPANY_ID = @CCOMPANY_ID AND P.CPRODUCT_ID = @CPRODUCT_ID",
            "@CCOMPANY_ID", poEntity.cCompanyId, "@CPRODUCT_ID", poEntity.cProductId)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Adds (with the creating company of the ID, this one for a new ID) or updates the product.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GSM04300ConDTO, poCRUDMode As eCRUDMode)
        ' loPar is a flat list of name, value pairs for _Command: the key and the user come first,
        ' then one pair per saved column.
        Dim loPar As New List(Of Object) From {"@CCOMPANY_ID", poNewEntity.cCompanyId, "@CPRODUCT_ID", poNewEntity.cProductId, "@CUSER_ID", poNewEntity.cUserId}
        Dim loColumns As New List(Of String)
        For i As Integer = 0 To _Saved.GetLength(0) - 1
            loColumns.Add(_Saved(i, 0))
            ' CallByName reads at run time the property named in the map's second column, so each
            ' name there must match a public member of GSM04300ConDTO or the call throws. The
            ' parameter name is the column name with "@", as in @CPRODUCT_NAME.
            loPar.AddRange({"@" & _Saved(i, 0), CallByName(poNewEntity, _Saved(i, 1), CallType.Get)})
        Next
        If poCRUDMode = eCRUDMode.AddMode Then
            ' The creator lookup runs before the insert, so an ID already used by another company
            ' keeps its first creator, while a brand-new ID takes this company.
            Dim loCreator As GSM04300DTO = CheckEnabledPrdctName(New GSM04300DTO With {.cProductId = poNewEntity.cProductId})
            loPar.AddRange({"@CCREATED_COMPANY_ID", If(loCreator Is Nothing, poNewEntity.cCompanyId, loCreator.CCREATED_COMPANY_ID)})
            ' CCREATE_BY and CUPDATE_BY both take @CUSER_ID and both dates take the server time,
            ' so a new row starts with equal create and update stamps.
            _Execute("INSERT INTO GSM_PRODUCT (CCOMPANY_ID, CPRODUCT_ID, CCREATED_COMPANY_ID, " & String.Join(", ", loColumns) & ", CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                     "VALUES (@CCOMPANY_ID, @CPRODUCT_ID, @CCREATED_COMPANY_ID, @" & String.Join(", @", loColumns) & ", @CUSER_ID, GETDATE(), @CUSER_ID, GETDATE())", loPar.ToArray())
        ElseIf poCRUDMode = eCRUDMode.EditMode Then
            ' Edit rewrites every saved column plus the update stamp on this company's row;
            ' CCREATED_COMPANY_ID and the shown columns stay as they were. Any mode other than add
            ' or edit writes nothing.
            _Execute("UPDATE GSM_PRODUCT SET " & String.Join(", ", loColumns.Select(Function(x) x & " = @" & x)) & ", CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = GETDATE() " &
                     "WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPRODUCT_ID = @CPRODUCT_ID", loPar.ToArray())
        End If
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GSM04300ConDTO)
        ' Removes only this company's row; other companies holding the same product ID keep
        ' theirs.
        _Execute("DELETE FROM GSM_PRODUCT WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPRODUCT_ID = @CPRODUCT_ID",
                 "@CCOMPANY_ID", poEntity.cCompanyId, "@CPRODUCT_ID", poEntity.cProductId)
    End Sub

    ''' <summary>
    ''' The import of GSM043001: each row (GSM04300CommonDTO) adds the product to the company, or
    ''' updates its name, unit, journal group and categories; a row that fails is written to
    ''' GST_UPLOAD_ERROR_STATUS with its sequence and the rest go on.
    ''' </summary>
    Public Sub R_BatchProcess(poBatchProcessPar As R_BatchProcessPar) Implements R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loKey As R_UploadAndProcessKey = poBatchProcessPar.Key
        Dim lnRow As Integer = 0

        Try
            ' BigObject must deserialize to a List(Of GSM04300CommonDTO); any other type fails the
            ' CType and ends the whole batch through the outer Catch.
            For Each loRow In CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of GSM04300CommonDTO))
                ' lnRow is 1-based: the status step written before the third row is 2, and that
                ' row's error, if any, gets ISEQ_NO 3.
                lnRow += 1
                ' The status is written before the row is saved, with final flag 0; a failure here
                ' escapes the inner Try and stops the batch.
                _Execute("EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISTEP, @CSTATUS, 0",
                         "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID,
                         "@ISTEP", lnRow - 1, "@CSTATUS", "Save " & loRow.CPRODUCT_ID)
                ' The inner Try isolates each row, so a row's error is logged and the loop moves
                ' on to the next row.
                Try
                    If String.IsNullOrWhiteSpace(loRow.CPRODUCT_ID) OrElse String.IsNullOrWhiteSpace(loRow.CPRODUCT_NAME) Then
                        Throw New Exception("Product ID and name are required")
                    End If
                    ' R_Display with the trimmed ID decides the mode: an existing row is edited
                    ' with all its other columns kept, and a missing one is added.
                    Dim loEntity As GSM04300ConDTO = R_Display(New GSM04300ConDTO With {.cCompanyId = loKey.COMPANY_ID, .cProductId = loRow.CPRODUCT_ID.Trim()})
                    Dim leMode As eCRUDMode = If(loEntity Is Nothing, eCRUDMode.AddMode, eCRUDMode.EditMode)
                    If loEntity Is Nothing Then
                        ' Defaults for a new product: the active, in, out and buy flags are on,
                        ' the yield is 100 percent, and purchase unit 1 selects CUNIT1.
                        loEntity = New GSM04300ConDTO With {.cCompanyId = loKey.COMPANY_ID, .cProductId = loRow.CPRODUCT_ID.Trim(), .lActiveFlag = True,
                                                            .lInFlag = True, .lOutFlag = True, .lBuyFlag = True, .nYieldPCT = 100, .iPurchaseUnit = 1}
                    End If
                    With loEntity
                        .cProductName = loRow.CPRODUCT_NAME.Trim()
                        ' An existing alias is kept; a new product, or one with no alias, takes
                        ' the trimmed name.
                        .cProductNameAlias = If(.cProductNameAlias, .cProductName)
                        ' Unit, journal group and categories are copied untrimmed and overwrite
                        ' existing values even when Nothing, which _Command stores as NULL.
                        .cUnit1 = loRow.CUNIT1
                        .cJrnGrpCode = loRow.CJRNGRP_CODE
                        .cCategoryCode = loRow.CCATEGORY_CODE
                        .cSCategoryCode = loRow.CSCATEGORY_CODE
                        .cUserId = loKey.USER_ID
                    End With
                    ' Saves through the same column map as the screen, so every saved column is
                    ' written, not only the ones set above.
                    R_Saving(loEntity, leMode)
                Catch ex As Exception
                    ' The error row is keyed by the upload key and the row's 1-based sequence, and
                    ' holds the exception text.
                    _Execute("INSERT INTO GST_UPLOAD_ERROR_STATUS (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISEQ_NO, CERROR_MESSAGE) " &
                             "VALUES (@CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISEQ_NO, @CERROR_MESSAGE)",
                             "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID,
                             "@ISEQ_NO", lnRow, "@CERROR_MESSAGE", ex.Message)
                End Try
            Next

            ' The final status carries flag 1 and a step equal to the number of rows read; it is
            ' not reached when the batch ends in the outer Catch.
            _Execute("EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISTEP, @CSTATUS, 1",
                     "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID,
                     "@ISTEP", lnRow, "@CSTATUS", "Save Complete")
        Catch ex As Exception
            ' Failures outside a single row, such as deserialization, status writes or error
            ' logging, are collected here and thrown after the Try.
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Shared Function _Text(poValue As Object) As String
        ' DBNull becomes "", and any other value goes through CStr.
        Return If(poValue Is DBNull.Value, "", CStr(poValue))
    End Function

    ''' <summary>
    ''' Each call takes a new R_Db and its own connection, and nothing here ties two calls into one
    ''' transaction.
    ''' </summary>
    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    ''' <summary>
    ''' Works like _Query, for statements that return no rows.
    ''' </summary>
    Private Shared Sub _Execute(pcQuery As String, ParamArray poPar() As Object)
        Dim loDb As New R_Db()
        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Sub

    ''' <summary>
    ''' poPar holds name, value pairs; Nothing goes in as NULL.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        ' Walks poPar two items at a time: {"@A", 1, "@B", Nothing} gives @A = 1 and @B = NULL. A
        ' trailing unpaired item is skipped, and an empty array adds no parameters.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
