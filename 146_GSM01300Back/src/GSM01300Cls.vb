Imports System.Data.Common
Imports R_Common
Imports R_BackEnd
Imports GSM01300BackCommon

''' <summary>
''' GSM01300: accounts of a company by account type (GSB_COA), the codes of the combos (GSB_CODE_INFO
''' classes _GSB_COA_TYPE, _GSB_BSIS, _GSB_DBCR), the properties of an account (GSB_COA_PROPERTY) and
''' the batches of GSM01301 (import, CACTION = IMPORT) and GSM01302 (property assignment).
''' </summary>
Public Class GSM01300Cls
    Inherits R_BusinessObject(Of GSM01300DTO)
    Implements R_IBatchProcess

    ''' <summary>
    ''' The column list ends with "FROM GSB_COA A " including the trailing space, so callers append
    ''' a WHERE clause directly. The aliases match GSM01300DTO member names so the converter can
    ''' fill them. DATE_FORMAT turns each stamp into text of the form year-month-day, a space, then
    ''' hours:minutes:seconds.
    ''' </summary>
    Private Const C_COLUMNS As String = "A.CGLACCOUNT_TP AS cGlAccountTp, A.CGLACCOUNT_NO AS cGlAccountNo, A.CGLACCOUNT_NAME AS cGlAccountName, " &
        "A.CBSIS AS cBsIs, A.CDBCR AS cDbCr, A.CCREATE_BY AS cCreateBy, DATE_FORMAT(A.DCREATE_DATE, '%Y%m%d %H:%i:%s') AS cCreateDate, " &
        "A.CUPDATE_BY AS cUpdateBy, DATE_FORMAT(A.DUPDATE_DATE, '%Y%m%d %H:%i:%s') AS cUpdateDate FROM GSB_COA A "

    ''' <summary>
    ''' The company of the call: the entity's, else the one the host read from the caller's context.
    ''' </summary>
    Private Shared Function _Company(pcCompanyId As String) As String
        ' Only Nothing or an empty string falls back to the host's company. A blank-but-whitespace
        ' id is kept as given.
        Return If(String.IsNullOrEmpty(pcCompanyId), R_BackGlobalVar.COMPANY_ID, pcCompanyId)
    End Function

    Protected Overrides Function R_Display(poEntity As GSM01300DTO) As GSM01300DTO
        ' The key is company plus account number only, so an account number is unique within a
        ' company whatever its account type.
        Return _Query(Of GSM01300DTO)("SELECT " & C_COLUMNS & "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CGLACCOUNT_NO = @CGLACCOUNT_NO",
                                      "@CCOMPANY_ID", _Company(poEntity.cCompanyId), "@CGLACCOUNT_NO", poEntity.cGlAccountNo).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Add refuses an account number the company already has; edit changes name, BS/IS and Db/Cr.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GSM01300DTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' The company is resolved first, so the R_Display calls and the SQL below all use the
            ' same company.
            .cCompanyId = _Company(.cCompanyId)
            ' IsNullOrWhiteSpace also rejects values made only of spaces, and it runs before any
            ' database access.
            If String.IsNullOrWhiteSpace(.cGlAccountNo) OrElse String.IsNullOrWhiteSpace(.cGlAccountName) Then
                Throw New Exception("Account number and name are required.")
            End If
            If poCRUDMode = eCRUDMode.AddMode Then
                If R_Display(poNewEntity) IsNot Nothing Then Throw New Exception("Account " & .cGlAccountNo & " already exists.")
                ' The creator and updater are both written from one value: cUpdateBy when it is
                ' not Nothing, otherwise cCreateBy. An empty cUpdateBy is not Nothing, so it is
                ' kept as is.
                _Execute("INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_TP, CGLACCOUNT_NAME, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CCOMPANY_ID, @CGLACCOUNT_NO, @CGLACCOUNT_TP, @CGLACCOUNT_NAME, @CBSIS, @CDBCR, @CUSER_ID, GETDATE(), @CUSER_ID, GETDATE())",
                         "@CCOMPANY_ID", .cCompanyId, "@CGLACCOUNT_NO", .cGlAccountNo.Trim(), "@CGLACCOUNT_TP", .cGlAccountTp, "@CGLACCOUNT_NAME", .cGlAccountName,
                         "@CBSIS", .cBsIs, "@CDBCR", .cDbCr, "@CUSER_ID", If(.cUpdateBy, .cCreateBy))
            Else
                ' An edit never changes the account type or number; both stay as the key of the
                ' existing row.
                _Execute("UPDATE GSB_COA SET CGLACCOUNT_NAME = @CGLACCOUNT_NAME, CBSIS = @CBSIS, CDBCR = @CDBCR, CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = GETDATE() " &
                         "WHERE CCOMPANY_ID = @CCOMPANY_ID AND CGLACCOUNT_NO = @CGLACCOUNT_NO",
                         "@CGLACCOUNT_NAME", .cGlAccountName, "@CBSIS", .cBsIs, "@CDBCR", .cDbCr, "@CUSER_ID", .cUpdateBy,
                         "@CCOMPANY_ID", .cCompanyId, "@CGLACCOUNT_NO", .cGlAccountNo)
            End If
            ' The stored stamps go back with the entity: the screen reads their texts as dates.
            Dim loStored As GSM01300DTO = R_Display(poNewEntity)
            .cCreateDate = loStored.cCreateDate
            .cUpdateDate = loStored.cUpdateDate
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GSM01300DTO)
        ' The assignments are deleted before the account itself. Each delete runs on its own
        ' connection with no shared transaction, so a failure on GSB_COA leaves the account with
        ' its assignments already removed.
        For Each lcTable In {"GSB_COA_PROPERTY", "GSB_COA"}
            _Execute("DELETE FROM " & lcTable & " WHERE CCOMPANY_ID = @CCOMPANY_ID AND CGLACCOUNT_NO = @CGLACCOUNT_NO",
                     "@CCOMPANY_ID", _Company(poEntity.cCompanyId), "@CGLACCOUNT_NO", poEntity.cGlAccountNo)
        Next
    End Sub

    Private Shared Function _Codes(pcClassId As String, pcLangId As String, pcCode As String, pcDesc As String) As List(Of GSM01300StreamingDto)
        ' pcCode and pcDesc are written into the SQL as column aliases, which lets one query fill
        ' different member pairs of the streaming DTO; the only values passed in are the constant
        ' names below. A Nothing language becomes "EN", while an empty one is passed through as
        ' is.
        Return _Query(Of GSM01300StreamingDto)(String.Format("SELECT CCODE AS {0}, CNAME AS {1} FROM RFT_GET_GSB_CODE_INFO(@CCLASS_ID, @CLANG_ID, 1, 0)", pcCode, pcDesc),
                                               "@CCLASS_ID", pcClassId, "@CLANG_ID", If(pcLangId, "EN"))
    End Function

    Public Function getCoaType(pcLangId As String) As List(Of GSM01300StreamingDto)
        ' Each combo getter differs only in its code class and in the two DTO members that receive
        ' the code and its name.
        Return _Codes("_GSB_COA_TYPE", pcLangId, "cGlAccountTp", "cGlAccountTpDesc")
    End Function

    Public Function getBsIs(pcLangId As String) As List(Of GSM01300StreamingDto)
        Return _Codes("_GSB_BSIS", pcLangId, "cBsIs", "cBsIsDesc")
    End Function

    Public Function getDbCr(pcLangId As String) As List(Of GSM01300StreamingDto)
        Return _Codes("_GSB_DBCR", pcLangId, "cDbCr", "cDbCrDesc")
    End Function

    Public Function getCoaList(pcCompanyId As String, pcGlAccountTp As String) As List(Of GSM01300StreamingDto)
        ' All accounts of one type for the company, ordered by account number.
        Return _Query(Of GSM01300StreamingDto)("SELECT " & C_COLUMNS & "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CGLACCOUNT_TP = @CGLACCOUNT_TP ORDER BY A.CGLACCOUNT_NO",
                                               "@CCOMPANY_ID", _Company(pcCompanyId), "@CGLACCOUNT_TP", pcGlAccountTp)
    End Function

    ''' <summary>
    ''' Properties of the company that the account is not assigned to (lSelected False), or is.
    ''' </summary>
    Public Function getPropertyList(pcCompanyId As String, pcGlAccountNo As String, plSelected As Boolean) As List(Of GSM01300StreamingDto)
        ' plSelected picks one of two constant texts. False produces "NOT EXISTS", which returns
        ' the properties that have no GSB_COA_PROPERTY row for this account; True returns the
        ' properties that already have one.
        Return _Query(Of GSM01300StreamingDto)("SELECT A.CPROPERTY_ID AS cPropertyId, A.CPROPERTY_NAME AS cPropertyName FROM BPM_PROPERTY A " &
            "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND " & If(plSelected, "", "NOT ") & "EXISTS (SELECT 1 FROM GSB_COA_PROPERTY B " &
            "WHERE B.CCOMPANY_ID = A.CCOMPANY_ID AND B.CGLACCOUNT_NO = @CGLACCOUNT_NO AND B.CPROPERTY_ID = A.CPROPERTY_ID) ORDER BY A.CPROPERTY_ID",
            "@CCOMPANY_ID", _Company(pcCompanyId), "@CGLACCOUNT_NO", pcGlAccountNo)
    End Function

    ''' <summary>
    ''' Rows of GSM01303's report: accounts of the type within the number range (an empty bound is
    ''' open), balance-sheet and/or income-statement ones, sorted by number (1) or name (2), with
    ''' their properties when the assignment is printed.
    ''' </summary>
    Public Function getReport(poParam As GSM01300DTO) As List(Of GSM01300ReportDTO)
        ' With lPrtAsgn or lPrtByprop set, the LEFT JOINs return one row per assigned property. An
        ' account with three properties gives three rows, and an account with none gives one row
        ' whose property columns are '' through IFNULL.
        With poParam
            ' A Nothing bound becomes '', which the "= ''" tests treat as open, and the bounds
            ' compare as text, so '10' sorts before '9'. With both lCGlAccountBS and lCGlAccountIS
            ' False, no row matches. nSortBy 2 sorts by name and any other value by number, with
            ' property placed first when lPrtByprop is set.
            Return _Query(Of GSM01300ReportDTO)("SELECT A.CGLACCOUNT_NO, A.CGLACCOUNT_NAME, A.CBSIS, A.CDBCR, " &
                If(.lPrtAsgn OrElse .lPrtByprop, "IFNULL(B.CPROPERTY_ID, '') AS CPROPERTY_ID, IFNULL(C.CPROPERTY_NAME, '') AS CPROPERTY_NAME FROM GSB_COA A " &
                   "LEFT JOIN GSB_COA_PROPERTY B ON B.CCOMPANY_ID = A.CCOMPANY_ID AND B.CGLACCOUNT_NO = A.CGLACCOUNT_NO " &
                   "LEFT JOIN BPM_PROPERTY C ON C.CPROPERTY_ID = B.CPROPERTY_ID ", "'' AS CPROPERTY_ID, '' AS CPROPERTY_NAME FROM GSB_COA A ") &
                "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CGLACCOUNT_TP = @CGLACCOUNT_TP AND (@CFR = '' OR A.CGLACCOUNT_NO >= @CFR) " &
                "AND (@CTO = '' OR A.CGLACCOUNT_NO <= @CTO) AND ((@LBS = 1 AND A.CBSIS = 'B') OR (@LIS = 1 AND A.CBSIS = 'I')) ORDER BY " &
                If(.lPrtByprop, "CPROPERTY_ID, ", "") & If(.nSortBy = 2, "A.CGLACCOUNT_NAME", "A.CGLACCOUNT_NO"),
                "@CCOMPANY_ID", _Company(.cCompanyId), "@CGLACCOUNT_TP", .cGlAccountTp, "@CFR", If(.cFrAcno, ""), "@CTO", If(.cToAcno, ""),
                "@LBS", If(.lCGlAccountBS, 1, 0), "@LIS", If(.lCGlAccountIS, 1, 0))
        End With
    End Function

    ''' <summary>
    ''' CACTION = IMPORT upserts the uploaded accounts row by row; any other value replaces the
    ''' account's property set. Failures outside a single import row are collected in loEx and
    ''' rethrown after the Try, so the caller sees them.
    ''' </summary>
    Public Sub R_BatchProcess(poBatchProcessPar As R_BatchProcessPar) Implements R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loKey As R_UploadAndProcessKey = poBatchProcessPar.Key
        ' The case-insensitive dictionary makes "cCompanyId" and "CCOMPANYID" the same key. Two
        ' user parameters whose names differ only by case make ToDictionary throw.
        Dim loPar = poBatchProcessPar.UserParameters.ToDictionary(Function(x) x.Key, Function(x) x.Value, StringComparer.OrdinalIgnoreCase)
        Dim lnRow As Integer = 0

        Try
            ' The action value is compared case-sensitively, so "import" in lower case takes the
            ' property-assignment branch.
            If loPar.ContainsKey("CACTION") AndAlso CStr(loPar("CACTION")) = "IMPORT" Then
                For Each loRow As GSM01300TemporaryDTO In CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of GSM01300TemporaryDTO))
                    lnRow += 1
                    ' Each step is reported before that row's work, so the step equals the number
                    ' of rows already done. For three rows the steps are 0, 1, 2, and the final
                    ' call reports 3 with finish 1.
                    _Status(loKey, lnRow - 1, "Save " & loRow.CGLACCOUNT_NO, 0)
                    Try
                        ' A Nothing or lower-case code fails Contains, so the row is rejected.
                        If Not {"B", "I"}.Contains(loRow.CBSIS) OrElse Not {"D", "C"}.Contains(loRow.CDBCR) Then
                            Throw New Exception("BS/IS must be B or I and Db/Cr D or C.")
                        End If
                        ' Every row takes the company and user from the upload key and the account
                        ' type from the cGlAccountTp parameter, so one batch imports a single
                        ' type. A missing parameter fails inside the row Try and is logged once
                        ' per row.
                        Dim loEntity As New GSM01300DTO With {.cCompanyId = loKey.COMPANY_ID, .cGlAccountNo = loRow.CGLACCOUNT_NO, .cGlAccountTp = CStr(loPar("cGlAccountTp")),
                            .cGlAccountName = loRow.CGLACCOUNT_NAME, .cBsIs = loRow.CBSIS, .cDbCr = loRow.CDBCR, .cCreateBy = loKey.USER_ID, .cUpdateBy = loKey.USER_ID}
                        ' Add is chosen when no row exists, otherwise Edit. An existing account
                        ' keeps its type, and only its name, BS/IS and Db/Cr are updated.
                        R_Saving(loEntity, If(R_Display(loEntity) Is Nothing, eCRUDMode.AddMode, eCRUDMode.EditMode))
                    Catch ex As Exception
                        ' A failed row is logged under its 1-based sequence (lnRow) and the loop
                        ' moves on to the next row, so row errors never fail the batch as a whole.
                        _Execute("INSERT INTO GST_UPLOAD_ERROR_STATUS (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISEQ_NO, CERROR_MESSAGE) " &
                                 "VALUES (@CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISEQ_NO, @CERROR_MESSAGE)",
                                 "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID, "@ISEQ_NO", lnRow, "@CERROR_MESSAGE", ex.Message)
                    End Try
                Next
            Else
                ' Missing keys throw KeyNotFoundException before any row is touched; the outer
                ' Catch collects it.
                Dim lcCompanyId As String = CStr(loPar("cCompanyId"))
                Dim lcAccountNo As String = CStr(loPar("cGlAccountNo"))
                ' Deleting every assignment and then inserting the list replaces the whole set, so
                ' an empty list leaves the account with no properties. No transaction spans the
                ' steps, so a failed insert leaves only the rows inserted before it.
                _Execute("DELETE FROM GSB_COA_PROPERTY WHERE CCOMPANY_ID = @CCOMPANY_ID AND CGLACCOUNT_NO = @CGLACCOUNT_NO",
                         "@CCOMPANY_ID", lcCompanyId, "@CGLACCOUNT_NO", lcAccountNo)
                For Each loRow As GSM01302CommonDTO In CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of GSM01302CommonDTO))
                    lnRow += 1
                    _Status(loKey, lnRow - 1, "Save " & loRow.cPropertyId, 0)
                    _Execute("INSERT INTO GSB_COA_PROPERTY (CCOMPANY_ID, CGLACCOUNT_NO, CPROPERTY_ID, CCREATE_BY, DCREATE_DATE) VALUES (@CCOMPANY_ID, @CGLACCOUNT_NO, @CPROPERTY_ID, @CUSER_ID, GETDATE())",
                             "@CCOMPANY_ID", lcCompanyId, "@CGLACCOUNT_NO", lcAccountNo, "@CPROPERTY_ID", loRow.cPropertyId, "@CUSER_ID", CStr(loPar("cUserId")))
                Next
            End If
            ' The finish status is written whenever nothing escaped to the outer Catch, including
            ' an import in which every row was logged as an error.
            _Status(loKey, lnRow, "Save Complete", 1)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Shared Sub _Status(poKey As R_UploadAndProcessKey, piStep As Integer, pcStatus As String, piFinish As Integer)
        ' The step, status text and finish flag go to RSP_WriteUploadProcessStatus under the
        ' caller's company, user and upload GUID, so the status lines of one upload are keyed
        ' together.
        _Execute("EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISTEP, @CSTATUS, @IFINISH",
                 "@CCOMPANY_ID", poKey.COMPANY_ID, "@CUSER_ID", poKey.USER_ID, "@CKEY_GUID", poKey.KEY_GUID, "@ISTEP", piStep,
                 "@CSTATUS", pcStatus, "@IFINISH", piFinish)
    End Sub

    Private Shared Function _Query(Of T As New)(pcQuery As String, ParamArray poPar() As Object) As List(Of T)
        Dim loDb As New R_Db()
        Return R_Utility.R_ConvertTo(Of T)(loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)).ToList()
    End Function

    ''' <summary>
    ''' Opens its own R_Db, so each statement runs separately and does not share a transaction with
    ''' the others.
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
        ' The pairing is the same as in the query helper: an odd trailing name is ignored and
        ' Nothing values are sent as DBNull.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
