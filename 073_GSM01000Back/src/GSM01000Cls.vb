' Reads and writes transaction-code settings kept per property in GSM_TRANSACTION_CODE, along with
' the lookups a maintenance screen for them needs. R_Display and R_Saving are the framework
' overrides for one row keyed by CPROPERTY_ID and CTRANSACTION_CODE. The public functions list
' codes, test whether numbering or approval rows exist, run the default-numbering procedure, and
' fill the property and delimiter combos. Every statement is built by string concatenation, and
' each text value passes through EscapeQuote before it is placed inside a quoted literal. Each
' method opens its own connection from R_Db, gathers any exception into an R_Exception, and raises
' it only after its work ends.
Imports R_Common
Imports R_BackEnd

Imports GSM01000Common

Public Class GSM01000Cls
    Inherits R_BusinessObject(Of GSM01000DTO)

    ''' <summary>
    ''' Doubles every single quote so a value stays inside its '...' literal; for example, it's
    ''' becomes it''s. A Nothing input is returned as Nothing, and both String.Format and VB string
    ''' concatenation treat that as an empty string, so a missing value is written as ''.
    ''' </summary>
    Private Shared Function EscapeQuote(pcValue As String) As String
        If pcValue Is Nothing Then
            Return Nothing
        End If
        Return pcValue.Replace("'", "''")
    End Function

    Protected Overrides Sub R_Deleting(poEntity As GSM01000DTO)

    End Sub

    ''' <summary>
    ''' Loads the single row matching the entity's property and transaction code, or returns Nothing
    ''' when no row matches. Columns are aliased to the DTO's property names so SqlExecObjectQuery
    ''' can map them by name. The module name comes from a SAM_PROGRAM subquery and falls back to
    ''' the text '***Not found***' when no program row has that module id.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As GSM01000DTO) As GSM01000DTO

        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loEx As New R_Exception
        Dim loFindEntity As GSM01000DTO = Nothing

        ' The connection is taken before the Try, so a failure here propagates directly instead of
        ' being collected in loEx.
        loConn = loDb.GetConnection("")

        Try

            lcQuery = String.Format("select A.CUPDATE_BY AS cUpdateBy,A.CTHIRD_PARTY_VIEW_URL,A.CTHIRD_PARTY_API_URL, " + _
                                    "A.DUPDATE_DATE AS dUpdateDate,CPROPERTY_ID As CPROPERTY_ID,CTRANSACTION_CODE As cTransactionCode,CTRANSACTION_NAME As cTransactionName, " + _
                                            "CDEPT_DELIMITER AS cDeptDelim, " + _
                                            "CTRANSACTION_DELIMITER AS cTransDelim, " + _
                                            "CPERIOD_DELIMITER AS cPeriodDelim, " + _
                                            "CNUMBER_DELIMITER AS cNumberDelim, " + _
                                            "CPREFIX_DELIMITER AS cPrefixDelim," + _
                                            "LINCREMENT_FLAG As lIncrementFlag,LDEPT_MODE As lDeptMode,LTRANSACTION_MODE As lTransactionMode,CPERIOD_MODE As cPeriodMode, " + _
                                            "CPREFIX As cPrefix,CSUFFIX As cSuffix,INUMBER_LENGTH As iNumberLength,CSEQUENCE01 As cSequence01, CSEQUENCE02 As cSequence02,CSEQUENCE03 As cSequence03,CSEQUENCE04 As cSequence04, " + _
                                             "cModuleName = Isnull((Select Top 1 RTRIM(CMODULE_NAME) From SAM_PROGRAM (Nolock) Where CMODULE_ID = A.CMODULE_ID), '***Not found***'), " + _
                                            "LAPPROVAL_FLAG As lApprovalFlag,LUSE_THIRD_PARTY As lUseThirdParty,CAPPROVAL_MODE As cApprovalMode,LAPPROVAL_DEPT As lApprovalDept " + _
                                            "From GSM_TRANSACTION_CODE A(NOLOCK)" + _
                                            " where CPROPERTY_ID = '{0}' AND CTRANSACTION_CODE = '{1}' order by A.CTRANSACTION_CODE,A.CMODULE_ID", EscapeQuote(poEntity.CPROPERTY_ID), EscapeQuote(poEntity.cTransactionCode))

            ' FirstOrDefault keeps the first row in code-then-module order and yields Nothing on
            ' an empty result.
            loFindEntity = loDb.SqlExecObjectQuery(Of GSM01000DTO)(lcQuery, loConn, True).FirstOrDefault

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Raises any collected exception only now; with nothing collected, the method goes on to
        ' return the row or Nothing.
        loEx.ThrowExceptionIfErrors()

        Return loFindEntity

    End Function

    ''' <summary>
    ''' Inserts or updates one GSM_TRANSACTION_CODE row depending on poCRUDMode, after first probing
    ''' whether the key exists. Any mode other than EditMode is handled as an add. Error PS011 is
    ''' raised both when an edit targets a missing row and when an add hits an existing one.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GSM01000DTO, poCRUDMode As R_Common.eCRUDMode)

        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loEx As New R_Exception
        Dim loConn As Common.DbConnection
        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Dim lcExist As String = ""

        Try

            With poNewEntity

                ' Existence probe on the same key that the UPDATE and INSERT use; it returns the
                ' property id when the row is present.
                lcQuery = String.Format("select CPROPERTY_ID from GSM_TRANSACTION_CODE where CPROPERTY_ID = '" + EscapeQuote(.CPROPERTY_ID) + "' And CTRANSACTION_CODE = '" + EscapeQuote(.cTransactionCode) + "'")

                ' lcExist stays Nothing when the probe finds no row, and both branches below test
                ' exactly that.
                lcExist = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault

                If poCRUDMode = R_Common.eCRUDMode.EditMode Then

                    If lcExist Is Nothing Then
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000BackResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                        ' Exit Try skips every remaining statement in the block, including the
                        ' final execute, and moves to Finally. The PS011 error is then raised by
                        ' ThrowExceptionIfErrors.
                        Exit Try
                    Else
                        ' @DATENOW is computed by dbo.RFN_GET_DB_tODAY for the company id and
                        ' becomes DUPDATE_DATE. Boolean flags are written as their ToString text,
                        ' 'True' or 'False', which SQL Server converts to bit. CTRANSACTION_NAME
                        ' and CMODULE_ID are not in the SET list, so an edit never changes them.
                        lcQuery = String.Format("DECLARE @DATENOW DATETIME =dbo.RFN_GET_DB_tODAY ('" + EscapeQuote(.cCompanyId) + "') " + _
                                                 "UPDATE [dbo].[GSM_TRANSACTION_CODE] SET " + _
                                                 "[LINCREMENT_FLAG] = '" + .lIncrementFlag.ToString() + "' " +
                                                 ",[LDEPT_MODE] = '" + .lDeptMode.ToString() + "' " +
                                                 ",[LTRANSACTION_MODE] = '" + .lTransactionMode.ToString() + "' " +
                                                 ",[CPERIOD_MODE] = '" + EscapeQuote(.cPeriodMode) + "' " +
                                                 ",[CPREFIX] = '" + EscapeQuote(.cPrefix) + "' " +
                                                 ",[CSUFFIX] = '" + EscapeQuote(.cSuffix) + "' " +
                                                 ",[INUMBER_LENGTH] = '" + .iNumberLength.ToString() + "' " +
                                                 ",[CSEQUENCE01] = '" + EscapeQuote(.cSequence01) + "' " +
                                                 ",[CSEQUENCE02] = '" + EscapeQuote(.cSequence02) + "' " +
                                                 ",[CSEQUENCE03] = '" + EscapeQuote(.cSequence03) + "' " +
                                                 ",[CSEQUENCE04] = '" + EscapeQuote(.cSequence04) + "' " +
                                                 ",[CDEPT_DELIMITER] = '" + EscapeQuote(.cDeptDelim) + "' " +
                                                 ",[CTRANSACTION_DELIMITER] = '" + EscapeQuote(.cTransDelim) + "' " +
                                                 ",[CPERIOD_DELIMITER] = '" + EscapeQuote(.cPeriodDelim) + "' " +
                                                 ",[CNUMBER_DELIMITER] = '" + EscapeQuote(.cNumberDelim) + "' " +
                                                 ",[CPREFIX_DELIMITER] = '" + EscapeQuote(.cPrefixDelim) + "' " +
                                                 ",[LAPPROVAL_FLAG] = '" + .lApprovalFlag.ToString() + "' " +
                                                 ",[LUSE_THIRD_PARTY] = '" + .lUseThirdParty.ToString() + "' " +
                                                 ",[CAPPROVAL_MODE] = '" + EscapeQuote(.cApprovalMode) + "' " +
                                                 ",[CTHIRD_PARTY_VIEW_URL] = '" + EscapeQuote(.CTHIRD_PARTY_VIEW_URL) + "' " +
                                                 ",[CTHIRD_PARTY_API_URL] = '" + EscapeQuote(.CTHIRD_PARTY_API_URL) + "' " +
                                                 ",[LAPPROVAL_DEPT] = '" + .lApprovalDept.ToString() + "' " +
                                                 ",[CUPDATE_BY] = '" + EscapeQuote(.cUpdateBy) + "' " +
                                             ",[DUPDATE_DATE] =  @DATENOW " +
                                             "WHERE CPROPERTY_ID = '" + EscapeQuote(.CPROPERTY_ID) + "' And CTRANSACTION_CODE = '" + EscapeQuote(.cTransactionCode) + "'")

                        loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                        ' When the numbering setup is flagged as changed, the
                        ' GSM_TRANSACTION_NUMBER rows for this property and code are deleted.
                        If .lFlagChangeNumbering Then
                            lcQuery = String.Format("DELETE FROM GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = '{0}' AND CTRANSACTION_CODE = '{1}' ", EscapeQuote(.CPROPERTY_ID), EscapeQuote(.cTransactionCode))
                            loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                        End If


                        ' A flagged approval change clears both the approval rows and the
                        ' replacement rows for the same property and code.
                        If .lFlagChangeApproval Then
                            lcQuery = String.Format("DELETE FROM GSM_TRANSACTION_APPROVAL WHERE CPROPERTY_ID = '{0}' AND CTRANSACTION_CODE = '{1}' ", EscapeQuote(.CPROPERTY_ID), EscapeQuote(.cTransactionCode))
                            loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                            lcQuery = String.Format("DELETE FROM GSM_TRANSACTION_REPLACEMENT WHERE CPROPERTY_ID = '{0}' AND CTRANSACTION_CODE = '{1}' ", EscapeQuote(.CPROPERTY_ID), EscapeQuote(.cTransactionCode))
                            loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                        End If
                    End If

                Else

                    ' In add mode, an existing key is rejected with the same PS011 error and
                    ' nothing is inserted.
                    If lcExist IsNot Nothing Then
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000BackResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                        Exit Try
                    End If

                    ' Module, table name, after-approval status, program and report columns are
                    ' inserted as empty strings; the delimiter columns take the entity's values.
                    lcQuery = String.Format("DECLARE @DATENOW DATETIME =dbo.RFN_GET_DB_tODAY ('" + EscapeQuote(.cCompanyId) + "') " + _
                                          "INSERT INTO [dbo].[GSM_TRANSACTION_CODE]([CPROPERTY_ID],[CTRANSACTION_CODE],[CTRANSACTION_NAME],[CMODULE_ID],[LINCREMENT_FLAG],[LDEPT_MODE],[LTRANSACTION_MODE],[CPERIOD_MODE],[CPREFIX],[CSUFFIX],[INUMBER_LENGTH],[CSEQUENCE01],[CSEQUENCE02],[CSEQUENCE03],[CSEQUENCE04],[CDEPT_DELIMITER],[CTRANSACTION_DELIMITER],[CPERIOD_DELIMITER],[CNUMBER_DELIMITER],[CPREFIX_DELIMITER],[LAPPROVAL_FLAG],[LUSE_THIRD_PARTY],[CAPPROVAL_MODE],[LAPPROVAL_DEPT],[CTABLE_NAME],[CAFTER_APPROVAL_STATUS],[CPROGRAM_ID],[CREPORT_ID],[CUPDATE_BY],[CTHIRD_PARTY_VIEW_URL],[CTHIRD_PARTY_API_URL],[DUPDATE_DATE] )" +
                                          "VALUES('" + EscapeQuote(.CPROPERTY_ID) + "','" + EscapeQuote(.cTransactionCode) + "','" + EscapeQuote(.cTransactionName) + "','','" + .lIncrementFlag.ToString() + "','" + .lDeptMode.ToString() + "','" + .lTransactionMode.ToString() + "','" + EscapeQuote(.cPeriodMode) + "','" + EscapeQuote(.cPrefix) + "','" + EscapeQuote(.cSuffix) + "','" + .iNumberLength.ToString() + "','" + EscapeQuote(.cSequence01) + "','" + EscapeQuote(.cSequence02) + "','" + EscapeQuote(.cSequence03) + "','" + EscapeQuote(.cSequence04) + "','" + EscapeQuote(.cDeptDelim) + "','" + EscapeQuote(.cTransDelim) + "','" + EscapeQuote(.cPeriodDelim) + "','" + EscapeQuote(.cNumberDelim) + "','" + EscapeQuote(.cPrefixDelim) + "','" + .lApprovalFlag.ToString() + "','" + .lUseThirdParty.ToString() + "','" + EscapeQuote(.cApprovalMode) + "','" + .lApprovalDept.ToString() + "','','','','','" + EscapeQuote(.cUpdateBy) + "','" + EscapeQuote(.CTHIRD_PARTY_VIEW_URL) + "','" + EscapeQuote(.CTHIRD_PARTY_API_URL) + "',@DATENOW)")

                End If

                ' Runs whatever lcQuery holds at this point. In add mode that is the INSERT; in
                ' edit mode it is the last UPDATE or DELETE that branch built and executed.
                loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

            End With

        Catch ex As Exception
            ' The error is stored rather than thrown so that Finally can close the connection
            ' first; ThrowExceptionIfErrors raises it afterward.
            loEx.Add(ex)
        Finally
            ' Closes and disposes the connection whether the save succeeded, failed, or left
            ' through Exit Try.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Lists every transaction code of the property with its module id and name, ordered by code
    ''' and then module id. The module name falls back to '***Not found***' when SAM_PROGRAM has no
    ''' row for the module.
    ''' </summary>
    Public Function getTransProfile(poParam As GSM01000DTO) As List(Of GSM01000TransProfileDTOnon)
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loEx As New R_Exception
        Dim loResult As List(Of GSM01000TransProfileDTOnon) = Nothing
        loConn = loDb.GetConnection("")

        Try
            lcQuery = String.Format("Select A.CTRANSACTION_CODE as cTransactionCode,A.CTRANSACTION_NAME as cTransactionName,A.CMODULE_ID as cModuleId, " +
                                    "cModuleName = Isnull((Select Top 1 RTRIM(CMODULE_NAME) From SAM_PROGRAM (Nolock) Where CMODULE_ID = A.CMODULE_ID), '***Not found***') " + _
                                     "From GSM_TRANSACTION_CODE A (Nolock) " + _
                                     "Where A.CPROPERTY_ID = '" + EscapeQuote(poParam.CPROPERTY_ID) + "' order by A.CTRANSACTION_CODE,A.CMODULE_ID ASC ")

            loResult = loDb.SqlExecObjectQuery(Of GSM01000TransProfileDTOnon)(lcQuery, loConn, True)

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' lbExist starts False and becomes True only when GSM_TRANSACTION_NUMBER has no row for the
    ''' property and transaction code. For example, one existing numbering row gives Count 1 and a
    ''' result of False.
    ''' </summary>
    Public Function cekNumbering(poParam As GSM01000DTO) As Boolean
        Dim lcQuery As String
        Dim lbExist As Boolean = False
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loEx As New R_Exception
        Dim loResult As List(Of Object)
        loConn = loDb.GetConnection("")
        Try
            lcQuery = String.Format("select CPROPERTY_ID from GSM_TRANSACTION_NUMBER where CPROPERTY_ID = '" + EscapeQuote(poParam.CPROPERTY_ID) + "' And CTRANSACTION_CODE = '" + EscapeQuote(poParam.cTransactionCode) + "'")

            loResult = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True)
            If loResult.Count = 0 Then
                lbExist = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return lbExist
    End Function

    ''' <summary>
    ''' Returns True only when GSM_TRANSACTION_APPROVAL has no row for the property and transaction
    ''' code.
    ''' </summary>
    Public Function cekApproval(poParam As GSM01000DTO) As Boolean
        Dim lcQuery As String
        Dim lbExist As Boolean = False
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loEx As New R_Exception
        Dim loResult As List(Of Object)
        loConn = loDb.GetConnection("")
        Try
            ' Same probe as cekNumbering, but run against GSM_TRANSACTION_APPROVAL.
            lcQuery = String.Format("select CPROPERTY_ID from GSM_TRANSACTION_APPROVAL where CPROPERTY_ID = '" + EscapeQuote(poParam.CPROPERTY_ID) + "' And CTRANSACTION_CODE = '" + EscapeQuote(poParam.cTransactionCode) + "'")

            loResult = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True)
            If loResult.Count = 0 Then
                lbExist = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return lbExist
    End Function
    ''' <summary>
    ''' Reports whether any GSM_TRANSACTION_NUMBER row exists for the given id, which is matched
    ''' against CPROPERTY_ID. SELECT TOP 1 1 returns the single value 1 when a row exists. With no
    ''' rows, FirstOrDefault gives 0, and Convert.ToBoolean maps 1 to True and 0 to False.
    ''' </summary>
    Public Function NumberingHasUsedInTransaction(pcCompId As String) As Boolean
        Dim lcQuery As String
        Dim liFlag As Integer
        Dim llResult As Boolean = False
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loEx As New R_Exception
        loConn = loDb.GetConnection("")
        Try
            lcQuery = String.Format("SELECT TOP 1 1 FROM GSM_TRANSACTION_NUMBER (NOLOCK) " +
                                     "WHERE CPROPERTY_ID =  '" + EscapeQuote(pcCompId) + "'")
            liFlag = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault
            llResult = Convert.ToBoolean(liFlag)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return llResult
    End Function

    ''' <summary>
    ''' Runs the stored procedure RSP_GENERATE_TRX_DEFAULT_FORMAT for the given id as a single
    ''' non-query; the rows it writes are decided inside the database.
    ''' </summary>
    Public Sub generateNumbering(pcCompId As String)
        Dim lcQuery As String
        Dim lbExist As Boolean = False
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loEx As New R_Exception

        loConn = loDb.GetConnection("")
        Try
            lcQuery = String.Format("EXECUTE RSP_GENERATE_TRX_DEFAULT_FORMAT '" + EscapeQuote(pcCompId) + "'")
            loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fills the property combo from RFT_GET_USER_PROPERTY_LIST for the company and user, aliasing
    ''' the columns to CCODE and CDESC. The N prefix keeps both literals Unicode. The connection is
    ''' opened inside the Try, which is why loConn starts as Nothing for the Finally check.
    ''' </summary>
    Public Function getComboPropertyList(poParam As GSM01000DTO) As List(Of GSM01000CommonDTO)
        Dim loDb As New R_Db()
        Dim lcQuery As String
        Dim loConn As Common.DbConnection = Nothing
        Dim loResult As List(Of GSM01000CommonDTO)
        Dim loCls As New R_Exception

        loResult = New List(Of GSM01000CommonDTO)
        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format("SELECT CPROPERTY_ID as CCODE, CPROPERTY_NAME as CDESC " + _
                                    "FROM RFT_GET_USER_PROPERTY_LIST (N'{0}', N'{1}')", EscapeQuote(poParam.cCompanyId), EscapeQuote(poParam.cUserId))

            loResult = loDb.SqlExecObjectQuery(Of GSM01000CommonDTO)(lcQuery, loConn, False)

        Catch ex As Exception
            loCls.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loCls.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Fills the delimiter combo from RFT_GET_GSB_CODE_INFO using the fixed code group
    ''' '_GS_REFNO_DELIMITER' and the caller's language id. The connection is closed in Finally, as
    ''' in getComboPropertyList.
    ''' </summary>
    Public Function getComboDelimeterList(pcLangId As String) As List(Of GSM01000CommonDTO)

        Dim loDb As New R_Db()
        Dim lcQuery As String
        Dim loConn As Common.DbConnection = Nothing
        Dim loResult As List(Of GSM01000CommonDTO)
        Dim loCls As New R_Exception

        loResult = New List(Of GSM01000CommonDTO)
        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format("SELECT CCODE, CNAME " + _
                                    "FROM RFT_GET_GSB_CODE_INFO ('_GS_REFNO_DELIMITER', '" + EscapeQuote(pcLangId) + "', 1,0)")

            loResult = loDb.SqlExecObjectQuery(Of GSM01000CommonDTO)(lcQuery, loConn, False)

        Catch ex As Exception
            loCls.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loCls.ThrowExceptionIfErrors()

        Return loResult
    End Function

End Class
