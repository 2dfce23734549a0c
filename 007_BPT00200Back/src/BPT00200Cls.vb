Imports System.Data.Common
Imports R_Common
Imports R_BackEnd
Imports BPT00200Common
Imports BPT00400BackResources

''' <summary>
''' The fit-out goods in/out requests (transaction 110020) in BPT_TRANSACTION_HD, with their work items. Built as
''' BPT00400CLS is; the values go to the database as parameters: {0}, {1}, ... in a statement are the
''' values given after it.
''' </summary>
Public Class BPT00200Cls
	Inherits R_BusinessObject(Of BPT00200DTO)

	Private Const CTRANSACTION_CODE As String = "110020"

	''' <summary>
	''' Runs a statement that returns rows; the connection stays open for the caller.
	''' </summary>
	Private Function Query(Of E)(ByVal poDb As R_Db, ByVal poConn As DbConnection, ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of E)
		Return poDb.SqlExecObjectQuery(Of E)(pcQuery, poConn, False, Values(poValues))
	End Function

	''' <summary>
	''' Runs a statement that returns no rows; {n} becomes the parameter @pn.
	''' </summary>
	Private Sub Execute(ByVal poDb As R_Db, ByVal poConn As DbConnection, ByVal pcQuery As String, ByVal ParamArray poValues() As Object)
		Dim loCmd As DbCommand = poDb.GetCommand()
		Dim loPar As DbParameter
		Dim loValues() As Object = Values(poValues)

		For i As Integer = 0 To loValues.Length - 1
			loPar = poDb.GetParameter()
			loPar.ParameterName = "@p" & i
			loPar.Value = loValues(i)
			loCmd.Parameters.Add(loPar)
			pcQuery = pcQuery.Replace("{" & i & "}", "@p" & i)
		Next
		loCmd.CommandText = pcQuery
		poDb.SqlExecNonQuery(poConn, loCmd, False)
	End Sub

	''' <summary>
	''' Nothing is sent as an empty string, as BPT00400CLS sends it.
	''' </summary>
	Private Function Values(ByVal poValues() As Object) As Object()
		Return poValues.Select(Function(x) If(x, "")).ToArray()
	End Function

	Private Sub Close(ByRef poConn As DbConnection)
		If IsNothing(poConn) = False Then
			If poConn.State <> ConnectionState.Closed Then
				poConn.Close()
			End If
			poConn.Dispose()
			poConn = Nothing
		End If
	End Sub

	Protected Overrides Sub R_Deleting(ByVal poEntity As BPT00200DTO)
		Maintain(poEntity, "DELETE")
	End Sub

	Protected Overrides Function R_Display(ByVal poEntity As BPT00200DTO) As BPT00200DTO
		Dim loDb As New R_Db()
		Dim loCmdDb As DbConnection = Nothing
		Dim loEx As New R_Exception
		Dim loResult As BPT00200DTO = Nothing
		Try
			loCmdDb = loDb.GetConnection()
			loResult = Query(Of BPT00200DTO)(loDb, loCmdDb, "EXEC RSP_BP_GET_EFORM_TRANSACTION_DETAIL {0}, {1}, {2}, {3}, {4}",
										  poEntity.CPROPERTY_ID, poEntity.CREFERENCE_NO, CTRANSACTION_CODE, poEntity.CUSER_ID, poEntity.CLANG_ID).FirstOrDefault()
		Catch ex As Exception
			loEx.Add(ex)
		Finally
			Close(loCmdDb)
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	Protected Overrides Sub R_Saving(ByVal poNewEntity As BPT00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
		' As in BPT00400CLS, any mode other than AddMode is sent as EDIT.
		Maintain(poNewEntity, If(poCRUDMode = R_Common.eCRUDMode.AddMode, "ADD", "EDIT"))
	End Sub

	''' <summary>
	''' One batch: the work items go into the table variable, then the procedure gets the header, the
	''' action and the table.
	''' </summary>
	Private Sub Maintain(ByVal poEntity As BPT00200DTO, ByVal pcAction As String)
		Dim lcQuery As String = "DECLARE @CWORKING_LIST AS RDT_WORKING_LIST "
		Dim loValues As New List(Of Object)
		Dim loDb As New R_Db()
		Dim loCmdDb As DbConnection = Nothing
		Dim loEx As New R_Exception
		Dim lnFirst As Integer

		Try
			With poEntity
				If .ODataGridDetailList IsNot Nothing Then
					For Each loItem As BPT00200CommonDTO In .ODataGridDetailList
						lnFirst = loValues.Count
						lcQuery &= String.Format("INSERT INTO @CWORKING_LIST (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_DATE, CREFERENCE_NO, ISEQ_NO, CWORK_ITEM_LIST, IQTY, CDESCRIPTION) " &
												 "VALUES ({{{0}}}, {{{1}}}, {{{2}}}, {{{3}}}, {{{4}}}, {{{5}}}, {{{6}}}, {{{7}}}) ",
												 lnFirst, lnFirst + 1, lnFirst + 2, lnFirst + 3, lnFirst + 4, lnFirst + 5, lnFirst + 6, lnFirst + 7)
						loValues.AddRange({.CPROPERTY_ID, CTRANSACTION_CODE, .CREFERENCE_DATE, .CREFERENCE_NO, loItem.ISEQ_NO, loItem.CWORK_ITEM_LIST, loItem.IQTY, loItem.CDESCRIPTION})
					Next
				End If

				' The 22 arguments of RSP_BP_MAINTAIN_WORKKING_PERMIT, in its order; the table sits
				' between the action and the overtime description.
				lnFirst = loValues.Count
				lcQuery &= "EXEC RSP_BP_MAINTAIN_WORKKING_PERMIT " &
					String.Join(", ", Enumerable.Range(lnFirst, 20).Select(Function(i) "{" & i & "}")) &
					", @CWORKING_LIST, {" & (lnFirst + 20) & "}"
				loValues.AddRange({ .CPROPERTY_ID, CTRANSACTION_CODE, .CREFERENCE_DATE, .CREFERENCE_NO, .CUNIT_TYPE, .CTENANT_ID, .CPIC_NAME, .CPHONE_NO,
									.CWORK_SCH_DATE_FROM, .CWORK_SCH_DATE_TO, .CWORK_SCH_TIME_FROM, .CWORK_SCH_TIME_TO, .CVENDOR_NAME, .CVENDOR_PIC, .CVENDOR_PHONE_NO,
									.CTERMCONDITION, .CTRANSACTION_STATUS, .COVT_FOR, .COVT_ZONE, pcAction, .COVT_DESC})
			End With

			loCmdDb = loDb.GetConnection()
			Execute(loDb, loCmdDb, lcQuery, loValues.ToArray())
		Catch ex As Exception
			loEx.Add(ex)
		Finally
			Close(loCmdDb)
		End Try

		loEx.ThrowExceptionIfErrors()
	End Sub

	Public Function getTransactionList(ByVal poParam As BPT00200DTO) As List(Of BPT00200StreamDTO)
		Return List(Of BPT00200StreamDTO)("EXEC RSP_BP_GET_EFORM_TRANSACTION_LIST {0}, {1}, {2}, {3}",
										poParam.CPROPERTY_ID, poParam.CUSER_ID, CTRANSACTION_CODE, poParam.CLANG_ID)
	End Function

	''' <summary>
	''' The work items of a request, in their order.
	''' </summary>
	Public Function getWorkingList(ByVal poParam As BPT00200DTO) As List(Of BPT00200CommonDTO)
		Return List(Of BPT00200CommonDTO)("EXEC RSP_BP_GET_EFORM_WORKING_LIST {0}, {1}, {2}, {3}, {4}",
										poParam.CPROPERTY_ID, poParam.CREFERENCE_NO, CTRANSACTION_CODE, poParam.CUSER_ID, poParam.CLANG_ID)
	End Function

	Public Function getComboUnitList(ByVal poParam As BPT00200DTO) As List(Of ComboBoxDTO)
		Return List(Of ComboBoxDTO)("SELECT CUNIT_TYPE as CCODE FROM BPM_TENANT_PROPERTY (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTENANT_ID = {1}",
									poParam.CPROPERTY_ID, poParam.CTENANT_ID)
	End Function

	Public Function getComboPropertyList(ByVal poParam As BPT00200DTO) As List(Of ComboBoxDTO)
		Return List(Of ComboBoxDTO)("SELECT CPROPERTY_ID as CCODE, CPROPERTY_NAME as CDESC FROM RFT_GET_USER_PROPERTY_LIST ({0}, {1})",
									poParam.CCOMPANY_ID, poParam.CUSER_ID)
	End Function

	Public Function getTenantList(ByVal poParam As BPT00200DTO) As List(Of BPT00200StreamDTO)
		Return List(Of BPT00200StreamDTO)("SELECT CTENANT_ID, CTENANT_NAME FROM BPM_TENANT (NOLOCK) WHERE CPROPERTY_ID = {0}",
										poParam.CPROPERTY_ID)
	End Function

	Private Function List(Of E)(ByVal pcQuery As String, ByVal ParamArray poValues() As Object) As List(Of E)
		Dim loDb As New R_Db()
		Dim loCmdDb As DbConnection = Nothing
		Dim loEx As New R_Exception
		Dim loResult As List(Of E) = Nothing
		Try
			loCmdDb = loDb.GetConnection()
			loResult = Query(Of E)(loDb, loCmdDb, pcQuery, poValues)
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			Close(loCmdDb)
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	Public Function getDefaultTermCondition(ByVal poParam As String) As BPT00200DTO
		' A property without terms for the code gets empty terms that staff may type.
		Return List(Of BPT00200DTO)("SELECT CTERM_CONDITION as CTERMCONDITION, LEDITABLE_ON_TRX FROM BPM_TERM_CONDITION (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTRANSACTION_CODE = {1}",
								  poParam, CTRANSACTION_CODE).DefaultIfEmpty(New BPT00200DTO With {.LEDITABLE_ON_TRX = True}).First()
	End Function

	''' <summary>
	''' Approve (01 to 03), reject (01 to 09), redraft (01 to 00) and submit (00 to 01) a request found
	''' by property and number; a request not in the status from which the step starts gets the
	''' step's error and is left as it is.
	''' </summary>
	Public Sub doApproveProcess(ByVal poParam As BPT00200DTO)
		ChangeStatus(poParam, "01", "03", "PSAPP")
	End Sub

	Public Sub doRejectProcess(ByVal poParam As BPT00200DTO)
		ChangeStatus(poParam, "01", "09", "PSAPP")
	End Sub

	Public Sub doRedraftProcess(ByVal poParam As BPT00200DTO)
		ChangeStatus(poParam, "01", "00", "PSREDR")
	End Sub

	Public Sub doSubmitProcess(ByVal poParam As BPT00200DTO)
		ChangeStatus(poParam, "00", "01", "PSSUB")
	End Sub

	Private Sub ChangeStatus(ByVal poParam As BPT00200DTO, ByVal pcFrom As String, ByVal pcTo As String, ByVal pcError As String)
		Dim loEx As New R_Exception
		Dim loDb As New R_Db()
		Dim loCmd As DbConnection = Nothing
		Dim lnCheck As Integer
		Try
			loCmd = loDb.GetConnection()
			With poParam
				lnCheck = Query(Of Integer)(loDb, loCmd, "SELECT TOP 1 1 FROM BPT_TRANSACTION_HD (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTRANSACTION_CODE = {1} " &
											"AND CREFERENCE_NO = {2} AND CTRANSACTION_STATUS = {3}",
											.CPROPERTY_ID, CTRANSACTION_CODE, .CREFERENCE_NO, pcFrom).FirstOrDefault
				If lnCheck = 1 Then
					Execute(loDb, loCmd, " DECLARE @DATENOW AS DATETIME = DBO.RFN_GET_DB_TODAY({0}) " &
								" UPDATE BPT_TRANSACTION_HD SET CTRANSACTION_STATUS = {1}, CUPDATE_BY = {2}, DUPDATE_DATE = @DATENOW " &
								" WHERE CPROPERTY_ID = {3} AND CTRANSACTION_CODE = {4} AND CREFERENCE_NO = {5} AND CTRANSACTION_STATUS = {6}",
								.CCOMPANY_ID, pcTo, .CUSER_ID, .CPROPERTY_ID, CTRANSACTION_CODE, .CREFERENCE_NO, pcFrom)
				Else
					loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), pcError))
				End If
			End With
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			Close(loCmd)
		End Try

		loEx.ThrowExceptionIfErrors()
	End Sub

	''' <summary>
	''' When the property's row for this transaction has LINCREMENT_FLAG = 0, only LENABLE_REFNO is set
	''' and the user types the number; otherwise a number is generated for the reference date.
	''' </summary>
	Public Function getReferenceNo(ByVal poParam As BPT00200DTO) As BPT00200DTO
		Dim loEx As New R_Exception
		Dim loDb As New R_Db()
		Dim loCmd As DbConnection = Nothing
		Dim loResult As New BPT00200DTO
		Try
			loCmd = loDb.GetConnection()
			If Query(Of Integer)(loDb, loCmd, "SELECT TOP 1 1 FROM GSM_TRANSACTION_CODE (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTRANSACTION_CODE = {1} AND LINCREMENT_FLAG = 0",
								 poParam.CPROPERTY_ID, CTRANSACTION_CODE).FirstOrDefault = 1 Then
				loResult.LENABLE_REFNO = True
			Else
				loResult.CREFERENCE_NO = Query(Of String)(loDb, loCmd, " DECLARE @CNEW_ID VARCHAR(30) " &
														  " EXEC RSP_GET_REFERENCE_NUMBER {0}, {1}, {2}, @CNEW_ID OUTPUT " &
														  " SELECT @CNEW_ID as CREFERENCE_NO ", poParam.CPROPERTY_ID, CTRANSACTION_CODE, poParam.CREFERENCE_DATE).FirstOrDefault
			End If
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			Close(loCmd)
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' True unless the property's row for this transaction has LAPPROVAL_FLAG = 1, as in BPT00400CLS.
	''' </summary>
	Public Function getEnableApproveReject(ByVal poParam As String) As Boolean
		Return List(Of Integer)("SELECT TOP 1 1 FROM GSM_TRANSACTION_CODE (NOLOCK) WHERE CPROPERTY_ID = {0} AND CTRANSACTION_CODE = {1} AND LAPPROVAL_FLAG = 1",
								poParam, CTRANSACTION_CODE).FirstOrDefault <> 1
	End Function

	''' <summary>
	''' True when the request was made by a tenant of the property in the tenant apps (its creator is
	''' the tenant's ID); the screen then refuses the edit.
	''' </summary>
	Public Function checkEditFromTenantApps(ByVal poParam As BPT00200DTO) As Boolean
		Return List(Of Integer)("SELECT TOP 1 1 FROM BPT_TRANSACTION_HD A (NOLOCK) INNER JOIN BPM_TENANT B (NOLOCK) " &
								"ON A.CPROPERTY_ID = B.CPROPERTY_ID AND A.CCREATE_BY = B.CTENANT_ID " &
								"WHERE A.CPROPERTY_ID = {0} AND A.CREFERENCE_NO = {1}",
								poParam.CPROPERTY_ID, poParam.CREFERENCE_NO).FirstOrDefault = 1
	End Function
End Class
