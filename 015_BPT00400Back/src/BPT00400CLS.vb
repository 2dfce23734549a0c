' Reads, saves and deletes transactions under the fixed code '110040' through the overridden
' display, saving and deleting hooks, and serves lookup lists, default terms, reference numbers
' and status changes through public methods. Every method builds one SQL string, passes each value
' through EscapeSql, and opens its own connection from a new R_Db. It runs the query, then closes
' and disposes the connection in Finally before raising any collected errors through R_Exception.
' The class keeps no state between calls. Status changes are submit '00' to '01', redraft '01' to
' '00', approve '01' to '03' and reject '01' to '09', and each runs only after a check of the
' current status.
Imports R_Common
Imports R_BackEnd
Imports BPT00400Common
Imports BPT00400BackResources

Public Class BPT00400CLS
	Inherits R_BusinessObject(Of BPT00400DTO)

	Public Sub New()
	End Sub

	''' <summary>
	''' Doubles every single quote so the value can sit inside a quoted SQL literal; for example
	''' O'Neil becomes O''Neil. Nothing gives an empty string, which callers wrap in quotes as ''.
	''' Any other object goes through ToString first, so dates and numbers appear in their ToString
	''' form.
	''' </summary>
	Private Function EscapeSql(ByVal poValue As Object) As String
		If poValue Is Nothing Then
			Return ""
		End If
		Return poValue.ToString().Replace("'", "''")
	End Function

	''' <summary>
	''' Deletes by calling the same maintenance procedure and argument layout as R_Saving with the
	''' action fixed to DELETE, so the full set of entity fields is sent in the same positions as a
	''' save.
	''' </summary>
	Protected Overrides Sub R_Deleting(ByVal poEntity As BPT00400DTO)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim lcExecProc As String
		lcQuery = ""
		lcExecProc = "DELETE"
		Try
			loCmdDb = loDb.GetConnection()

			With poEntity
				' Placeholder {12}, the action, comes after {13} and {14}, which makes it the
				' twentieth procedure argument: after the two overtime fields and before
				' @CWORKING_LIST. The empty literals fill positions that receive empty strings.
				' The table-typed @CWORKING_LIST is declared and passed without any rows.
				lcQuery = lcQuery & String.Format("DECLARE @CWORKING_LIST AS RDT_WORKING_LIST EXEC RSP_BP_MAINTAIN_WORKKING_PERMIT '{0}','110040','{1}','{2}','{3}','{4}','{5}','{6}','{7}','','{8}','{9}','','','','{10}','{11}','{13}','{14}','{12}',@CWORKING_LIST,'{15}'",
										 EscapeSql(.CPROPERTY_ID),
										 EscapeSql(.CREFERENCE_DATE),
										 EscapeSql(.CREFERENCE_NO),
										 EscapeSql(.CUNIT_TYPE),
										 EscapeSql(.CTENANT_ID),
										 EscapeSql(.CPIC_NAME),
										 EscapeSql(.CPHONE_NO),
										 EscapeSql(.CWORK_SCH_DATE_FROM),
										 EscapeSql(.CWORK_SCH_TIME_FROM),
										 EscapeSql(.CWORK_SCH_TIME_TO),
										 EscapeSql(.CTERMCONDITION),
										 EscapeSql(.CTRANSACTION_STATUS),
										 lcExecProc,
										 EscapeSql(.COVT_FOR),
										 EscapeSql(.COVT_ZONE),
										 EscapeSql(.COVT_DESC))

				loDb.SqlExecNonQuery(lcQuery, loCmdDb, False)
			End With
		Catch ex As Exception
			' Errors are collected instead of thrown here, so the Finally block releases the
			' connection before the caller sees the failure.
			loEx.Add(ex)
		Finally
			' loCmdDb is still Nothing if GetConnection itself threw, and this check stops the
			' cleanup from raising a second exception.
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		' The collected errors reach the caller only after the connection has been released.
		If loEx.Haserror Then
			loEx.ThrowExceptionIfErrors()
		End If

	End Sub

	''' <summary>
	''' Reads one transaction by property and reference number, and also passes the user and
	''' language ids to the detail procedure.
	''' </summary>
	Protected Overrides Function R_Display(ByVal poEntity As BPT00400DTO) As BPT00400DTO
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim loResult As New BPT00400DTO
		Try

			loCmdDb = loDb.GetConnection()

			' Only the property id is sent as an N'' Unicode literal. The other values are plain
			' quoted literals.
			lcQuery = String.Format("EXEC RSP_BP_GET_EFORM_TRANSACTION_DETAIL N'{0}', '{1}', '110040', '{2}', '{3}'", _
									  EscapeSql(poEntity.CPROPERTY_ID), _
									  EscapeSql(poEntity.CREFERENCE_NO), _
									  EscapeSql(poEntity.CUSER_ID), _
									  EscapeSql(poEntity.CLANG_ID))

			' FirstOrDefault returns Nothing when the procedure yields no row, and the method then
			' returns Nothing instead of the empty DTO created above. Any rows after the first are
			' ignored.
			loResult = loDb.SqlExecObjectQuery(Of BPT00400DTO)(lcQuery, loCmdDb, False).FirstOrDefault()

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Maps AddMode to ADD and every other mode to EDIT. It then uses the same procedure and
	''' argument order as R_Deleting, so a change to the procedure's parameter list must be made in
	''' both methods.
	''' </summary>
	Protected Overrides Sub R_Saving(ByVal poNewEntity As BPT00400DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim lcExecProc As String
		lcQuery = ""
		lcExecProc = ""

		Try
			loCmdDb = loDb.GetConnection()

			If poCRUDMode = R_Common.eCRUDMode.AddMode Then
				lcExecProc = "ADD"
			Else
				lcExecProc = "EDIT"
			End If

			'gabungan
			lcQuery = lcQuery &
					String.Format(" DECLARE @CWORKING_LIST AS RDT_WORKING_LIST  " &
								  "EXEC RSP_BP_MAINTAIN_WORKKING_PERMIT '{0}','110040','{1}','{2}','{3}','{4}','{5}','{6}','{7}','','{8}','{9}','','','','{10}','{11}','{13}','{14}','{12}',@CWORKING_LIST,'{15}'",
								  EscapeSql(poNewEntity.CPROPERTY_ID),
								  EscapeSql(poNewEntity.CREFERENCE_DATE),
								  EscapeSql(poNewEntity.CREFERENCE_NO),
								  EscapeSql(poNewEntity.CUNIT_TYPE),
								  EscapeSql(poNewEntity.CTENANT_ID),
								  EscapeSql(poNewEntity.CPIC_NAME),
								  EscapeSql(poNewEntity.CPHONE_NO),
								  EscapeSql(poNewEntity.CWORK_SCH_DATE_FROM),
								  EscapeSql(poNewEntity.CWORK_SCH_TIME_FROM),
								  EscapeSql(poNewEntity.CWORK_SCH_TIME_TO),
								  EscapeSql(poNewEntity.CTERMCONDITION),
								  EscapeSql(poNewEntity.CTRANSACTION_STATUS),
								  lcExecProc,
								  EscapeSql(poNewEntity.COVT_FOR),
								  EscapeSql(poNewEntity.COVT_ZONE),
								  EscapeSql(poNewEntity.COVT_DESC))

			loDb.SqlExecNonQuery(lcQuery, loCmdDb, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		If loEx.Haserror Then
			loEx.ThrowExceptionIfErrors()
		End If
	End Sub

	''' <summary>
	''' Returns every row that the list procedure yields for the property, user and language. On
	''' failure the error is thrown, so the empty initial list is never returned.
	''' </summary>
	Public Function getTransactionList(ByVal poParam As BPT00400DTO) As List(Of BPT00400StreamDTO)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim loResult As New List(Of BPT00400StreamDTO)
		Try

			loCmdDb = loDb.GetConnection()

			lcQuery = String.Format("EXEC RSP_BP_GET_EFORM_TRANSACTION_LIST N'{0}', N'{1}', '110040', '{2}'",
									  EscapeSql(poParam.CPROPERTY_ID),
									  EscapeSql(poParam.CUSER_ID),
									  EscapeSql(poParam.CLANG_ID))

			loResult = loDb.SqlExecObjectQuery(Of BPT00400StreamDTO)(lcQuery, loCmdDb, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Gives the unit types a tenant holds in a property. Only CCODE is selected, so CDESC is never
	''' filled by this query.
	''' </summary>
	Public Function getComboUnitList(ByVal poParam As BPT00400DTO) As List(Of ComboBoxDTO)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim loResult As New List(Of ComboBoxDTO)
		Try

			loCmdDb = loDb.GetConnection()

			lcQuery = String.Format("SELECT CUNIT_TYPE as CCODE " & _
									 " FROM BPM_TENANT_PROPERTY (NOLOCK) " & _
									 " WHERE CPROPERTY_ID  = N'{0}' " & _
									 " AND CTENANT_ID = '{1}' ",
									 EscapeSql(poParam.CPROPERTY_ID),
									 EscapeSql(poParam.CTENANT_ID))

			loResult = loDb.SqlExecObjectQuery(Of ComboBoxDTO)(lcQuery, loCmdDb, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Gives the properties available to a user within a company. The table function supplies the
	''' id and name, which are mapped to CCODE and CDESC.
	''' </summary>
	Public Function getComboPropertyList(ByVal poParam As BPT00400DTO) As List(Of ComboBoxDTO)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim loResult As New List(Of ComboBoxDTO)
		Try

			loCmdDb = loDb.GetConnection()

			lcQuery = String.Format("SELECT CPROPERTY_ID as CCODE, CPROPERTY_NAME as CDESC" & _
									" FROM RFT_GET_USER_PROPERTY_LIST (N'{0}', N'{1}')",
									 EscapeSql(poParam.CCOMPANY_ID),
									 EscapeSql(poParam.CUSER_ID))

			loResult = loDb.SqlExecObjectQuery(Of ComboBoxDTO)(lcQuery, loCmdDb, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Options come from the code set '_BP_OVERTIME_FOR', with the user id as the second argument.
	''' The two trailing 1 arguments are passed as they stand.
	''' </summary>
	Public Function getComboOvertimeList(ByVal poParam As BPT00400DTO) As List(Of ComboBoxDTO)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim loResult As New List(Of ComboBoxDTO)
		Try

			loCmdDb = loDb.GetConnection()

			lcQuery = String.Format("SELECT CCODE, CNAME as CDESC " & _
									 " FROM RFT_GET_GSB_CODE_INFO ('_BP_OVERTIME_FOR', N'{0}',1,1)",
									 EscapeSql(poParam.CUSER_ID))

			loResult = loDb.SqlExecObjectQuery(Of ComboBoxDTO)(lcQuery, loCmdDb, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Lists every tenant of a property as id and name, using the stream DTO as the row type.
	''' </summary>
	Public Function getTenantList(ByVal poParam As BPT00400DTO) As List(Of BPT00400StreamDTO)
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmdDb As Common.DbConnection
		Dim loEx As New R_Exception
		Dim loResult As New List(Of BPT00400StreamDTO)
		Try

			loCmdDb = loDb.GetConnection()

			lcQuery = String.Format("SELECT CTENANT_ID, CTENANT_NAME  " & _
										 " FROM BPM_TENANT (NOLOCK)  " & _
										 " WHERE CPROPERTY_ID = '{0}'",
									 EscapeSql(poParam.CPROPERTY_ID))

			loResult = loDb.SqlExecObjectQuery(Of BPT00400StreamDTO)(lcQuery, loCmdDb, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If IsNothing(loCmdDb) = False Then
				If loCmdDb.State <> ConnectionState.Closed Then
					loCmdDb.Close()
				End If
				loCmdDb.Dispose()
				loCmdDb = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function
	Public Function getDefaultTermCondition(ByVal poParam As String) As BPT00400DTO
		Dim loEx As New R_Exception
		Dim lcQuery As String
		Dim loDb As New R_Db()
		' The connection is opened before Try, so a failure to connect propagates directly. It is
		' not collected, and no Finally cleanup runs for it. The same holds for every method that
		' opens its connection this way.
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Dim loResult As New BPT00400DTO
		Try
			' A property without terms for 110040 gets empty terms that staff may type.
			' LEDITABLE_ON_TRX comes back with the text.
			lcQuery = String.Format("SELECT CTERM_CONDITION as CTERMCONDITION, LEDITABLE_ON_TRX " & _
									" FROM BPM_TERM_CONDITION (NOLOCK) " & _
									" WHERE CPROPERTY_ID    = N'{0}' " & _
									" AND CTRANSACTION_CODE = '110040'", _
									EscapeSql(poParam))

			' With no matching row, DefaultIfEmpty supplies one new DTO with LEDITABLE_ON_TRX True
			' and no text, and First returns it. With several matching rows, the first one
			' returned is used.
			loResult = loDb.SqlExecObjectQuery(Of BPT00400DTO)(lcQuery, loCmd, False).DefaultIfEmpty(New BPT00400DTO With {.LEDITABLE_ON_TRX = True}).First()
			' The query is logged only after it has succeeded. A failure is logged as an error
			' message in the Catch block instead.
			Logger.Log.Debug("Execute Query : " + lcQuery)
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Approves a transaction only while its status is '01'. It sets the status to '03' and stamps
	''' the user and the company's database date.
	''' </summary>
	Public Sub doApproveProcess(ByVal poParam As BPT00400DTO)
		Dim lcQuery As String
		Dim loEx As New R_Exception
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Try
			With poParam
				Dim lnCheck As Integer
				' SELECT TOP 1 1 yields a single row holding 1 when a match exists. FirstOrDefault
				' turns no rows into 0, so lnCheck is either 1 or 0. Unlike redraft and submit,
				' this match also requires the reference date.
				lcQuery = String.Format("SELECT TOP 1 1 FROM BPT_TRANSACTION_HD (NOLOCK) " & _
										" WHERE CPROPERTY_ID        = '" & EscapeSql(.CPROPERTY_ID) & "' " & _
										" AND CTRANSACTION_CODE	    = '110040' " & _
										" AND CREFERENCE_DATE	    = '" & EscapeSql(.CREFERENCE_DATE) & "' " & _
										" AND CREFERENCE_NO		    = '" & EscapeSql(.CREFERENCE_NO) & "' " & _
										" AND CTRANSACTION_STATUS 	= '01'")

				lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault
				If lnCheck = 1 Then
					' The timestamp comes from RFN_GET_DB_TODAY for the company, evaluated on the
					' database, not from the application's clock.
					lcQuery = String.Format(" DECLARE @DATENOW AS DATETIME = DBO.RFN_GET_DB_TODAY(N'" & EscapeSql(.CCOMPANY_ID) & "') " &
											" UPDATE BPT_TRANSACTION_HD " &
											" SET   CTRANSACTION_STATUS 	 = '03' " &
											" , CUPDATE_BY	 = '" & EscapeSql(.CUSER_ID) & "' " &
											" , DUPDATE_DATE	 = @DATENOW " &
											" WHERE CPROPERTY_ID    = '" & EscapeSql(.CPROPERTY_ID) & "' " &
											" AND CTRANSACTION_CODE	= '110040' " &
											" AND CREFERENCE_DATE = '" & EscapeSql(.CREFERENCE_DATE) & "' " &
											" AND CREFERENCE_NO = '" & EscapeSql(.CREFERENCE_NO) & "' ")
					loDb.SqlExecNonQuery(lcQuery, loCmd, False)
				Else
					' A transaction that is not in status '01' gets the PSAPP resource error. Exit
					' Try jumps to Finally, and the error is thrown once the connection is closed.
					loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSAPP"))
					Exit Try
				End If
			End With
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()
	End Sub

	''' <summary>
	''' Uses the same guard as approval, including the reference date and the PSAPP error, but sets
	''' the status to '09'.
	''' </summary>
	Public Sub doRejectProcess(ByVal poParam As BPT00400DTO)
		Dim lcQuery As String
		Dim loEx As New R_Exception
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Try
			With poParam
				Dim lnCheck As Integer
				lcQuery = String.Format("SELECT TOP 1 1 FROM BPT_TRANSACTION_HD (NOLOCK) " & _
										" WHERE CPROPERTY_ID        = '" & EscapeSql(.CPROPERTY_ID) & "' " & _
										" AND CTRANSACTION_CODE	    = '110040' " & _
										" AND CREFERENCE_DATE	    = '" & EscapeSql(.CREFERENCE_DATE) & "' " & _
										" AND CREFERENCE_NO		    = '" & EscapeSql(.CREFERENCE_NO) & "' " & _
										" AND CTRANSACTION_STATUS 	= '01'")

				lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault
				If lnCheck = 1 Then
					lcQuery = String.Format(" DECLARE @DATENOW AS DATETIME = DBO.RFN_GET_DB_TODAY(N'" & EscapeSql(.CCOMPANY_ID) & "') " &
											" UPDATE BPT_TRANSACTION_HD " &
											" SET   CTRANSACTION_STATUS 	 = '09' " &
											" , CUPDATE_BY	 = '" & EscapeSql(.CUSER_ID) & "' " &
											" , DUPDATE_DATE	 = @DATENOW " &
											" WHERE CPROPERTY_ID    = '" & EscapeSql(.CPROPERTY_ID) & "' " &
											" AND CTRANSACTION_CODE	= '110040' " &
											" AND CREFERENCE_DATE = '" & EscapeSql(.CREFERENCE_DATE) & "' " &
											" AND CREFERENCE_NO = '" & EscapeSql(.CREFERENCE_NO) & "' ")
					loDb.SqlExecNonQuery(lcQuery, loCmd, False)
				Else
					loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSAPP"))
					Exit Try
				End If
			End With
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()
	End Sub
	''' <summary>
	''' Chooses how a reference number is obtained for the property's '110040' transaction code.
	''' </summary>
	Public Function getReferenceNo(ByVal poParam As BPT00400DTO) As BPT00400DTO
		Dim loEx As New R_Exception
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Dim lnCheck As Integer
		Dim loResult As New BPT00400DTO
		Try
			lcQuery = String.Format("SELECT TOP 1 1 FROM GSM_TRANSACTION_CODE (NOLOCK) " & _
									" WHERE CPROPERTY_ID = '{0}'" & _
									" AND CTRANSACTION_CODE = '110040'" & _
									" AND LINCREMENT_FLAG = 0", _
									EscapeSql(poParam.CPROPERTY_ID))

			lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault

			' If a code row with LINCREMENT_FLAG 0 exists, no number is generated here:
			' LENABLE_REFNO is set True and CREFERENCE_NO stays unset. In every other case,
			' including a property with no code row at all, RSP_GET_REFERENCE_NUMBER produces a
			' new number through @CNEW_ID from the property and reference date.
			If lnCheck = 1 Then
				loResult.LENABLE_REFNO = True
			Else
				lcQuery = String.Format(" DECLARE @CNEW_ID VARCHAR(30) " &
										" EXEC RSP_GET_REFERENCE_NUMBER '{0}', '110040', '{1}', @CNEW_ID OUTPUT " &
										" SELECT @CNEW_ID as CREFERENCE_NO ", EscapeSql(poParam.CPROPERTY_ID), EscapeSql(poParam.CREFERENCE_DATE))
				loResult.CREFERENCE_NO = loDb.SqlExecObjectQuery(Of String)(lcQuery, loCmd, False).FirstOrDefault
			End If
			Logger.Log.Debug("Execute Query : " & lcQuery)
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function
	''' <summary>
	''' Returns the inverse of the approval-flag check. The result is False when the property's
	''' '110040' row has LAPPROVAL_FLAG 1, and True otherwise, including when no code row exists.
	''' For example, a property set to LAPPROVAL_FLAG 1 gives lnCheck 1, so the method returns
	''' False.
	''' </summary>
	Public Function getEnableApproveReject(ByVal poParam As String) As Boolean
		Dim loEx As New R_Exception
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Dim lnCheck As Integer
		Dim lbResult As Boolean = False
		Try
			lcQuery = String.Format("SELECT TOP 1 1 FROM GSM_TRANSACTION_CODE (NOLOCK) " & _
									" WHERE CPROPERTY_ID = '{0}'" & _
									" AND CTRANSACTION_CODE = '110040'" &
									" AND LAPPROVAL_FLAG = 1", _
									EscapeSql(poParam))

			lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault

			If lnCheck = 1 Then
				lbResult = False
			Else
				lbResult = True
			End If
			Logger.Log.Debug("Execute Query : " & lcQuery)
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return lbResult
	End Function

	''' <summary>
	''' Returns a transaction from status '01' to '00'. Matching uses the property and reference
	''' number only, not the reference date.
	''' </summary>
	Public Sub doRedraftProcess(ByVal poParam As BPT00400DTO)
		Dim lcQuery As String
		Dim loEx As New R_Exception
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Try
			With poParam
				Dim lnCheck As Integer
				lcQuery = String.Format("SELECT TOP 1 1 FROM BPT_TRANSACTION_HD (NOLOCK) " & _
										" WHERE CPROPERTY_ID        = '" & EscapeSql(.CPROPERTY_ID) & "' " & _
										" AND CTRANSACTION_CODE	    = '110040' " & _
										" AND CREFERENCE_NO		    = '" & EscapeSql(.CREFERENCE_NO) & "' " & _
										" AND CTRANSACTION_STATUS 	= '01'")

				lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault
				If lnCheck = 1 Then
					' The UPDATE repeats the status '01' condition, so a row whose status changed
					' after the check is left untouched.
					lcQuery = String.Format(" DECLARE @DATENOW AS DATETIME = DBO.RFN_GET_DB_TODAY(N'" & EscapeSql(.CCOMPANY_ID) & "') " &
											" UPDATE BPT_TRANSACTION_HD " &
											" SET   CTRANSACTION_STATUS 	 = '00' " &
											" , CUPDATE_BY	 = '" & EscapeSql(.CUSER_ID) & "' " &
											" , DUPDATE_DATE	 = @DATENOW " &
											" WHERE CPROPERTY_ID    = '" & EscapeSql(.CPROPERTY_ID) & "' " &
											" AND CTRANSACTION_CODE	= '110040' " &
											" AND CREFERENCE_NO = '" & EscapeSql(.CREFERENCE_NO) & "' " &
											" AND CTRANSACTION_STATUS = '01' ")

					loDb.SqlExecNonQuery(lcQuery, loCmd, False)
				Else
					' PSREDR is raised when no transaction with this property and reference number
					' is in status '01'.
					loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSREDR"))
					Exit Try
				End If
			End With
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()
	End Sub

	''' <summary>
	''' Moves a transaction from '00' to '01' using the same property and reference-number match as
	''' redraft, and raises PSSUB when none is found.
	''' </summary>
	Public Sub doSubmitProcess(ByVal poParam As BPT00400DTO)
		Dim lcQuery As String
		Dim loEx As New R_Exception
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Try
			With poParam
				Dim lnCheck As Integer
				lcQuery = String.Format("SELECT TOP 1 1 FROM BPT_TRANSACTION_HD (NOLOCK) " & _
										" WHERE CPROPERTY_ID        = '" & EscapeSql(.CPROPERTY_ID) & "' " & _
										" AND CTRANSACTION_CODE	    = '110040' " & _
										" AND CREFERENCE_NO		    = '" & EscapeSql(.CREFERENCE_NO) & "' " & _
										" AND CTRANSACTION_STATUS 	= '00'")

				lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault
				If lnCheck = 1 Then
					' As in redraft, the UPDATE repeats the status condition, here '00', so only a
					' row still in that status is changed.
					lcQuery = String.Format(" DECLARE @DATENOW AS DATETIME = DBO.RFN_GET_DB_TODAY(N'" & EscapeSql(.CCOMPANY_ID) & "') " &
											" UPDATE BPT_TRANSACTION_HD " &
											" SET   CTRANSACTION_STATUS 	 = '01' " &
											" , CUPDATE_BY	 = '" & EscapeSql(.CUSER_ID) & "' " &
											" , DUPDATE_DATE	 = @DATENOW " &
											" WHERE CPROPERTY_ID    = '" & EscapeSql(.CPROPERTY_ID) & "' " &
											" AND CTRANSACTION_CODE	= '110040' " &
											" AND CREFERENCE_NO = '" & EscapeSql(.CREFERENCE_NO) & "' " &
											" AND CTRANSACTION_STATUS = '00' ")

					loDb.SqlExecNonQuery(lcQuery, loCmd, False)
				Else
					loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSSUB"))
					Exit Try
				End If
			End With
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()
	End Sub

	''' <summary>
	''' Returns True when the transaction with this property and reference number was created by a
	''' user id equal to a tenant id of the same property. The join compares CCREATE_BY with
	''' BPM_TENANT.CTENANT_ID. The transaction code is not part of this match.
	''' </summary>
	Public Function checkEditFromTenantApps(ByVal poParam As BPT00400DTO) As Boolean
		Dim loEx As New R_Exception
		Dim lcQuery As String
		Dim loDb As New R_Db()
		Dim loCmd As System.Data.Common.DbConnection = loDb.GetConnection()
		Dim lnCheck As Integer
		Dim lbResult As Boolean = False
		Try
			lcQuery = String.Format("SELECT TOP 1 1 FROM (" &
									"SELECT A.CCREATE_BY, B.CTENANT_ID FROM BPT_TRANSACTION_HD A(NOLOCK) " &
									"   INNER JOIN BPM_TENANT B (NOLOCK) ON A.CPROPERTY_ID = B.CPROPERTY_ID " &
									"    AND A.CCREATE_BY   = B.CTENANT_ID " &
									" WHERE A.CPROPERTY_ID = '" & EscapeSql(poParam.CPROPERTY_ID) & "' " &
									" AND A.CREFERENCE_NO = '" & EscapeSql(poParam.CREFERENCE_NO) & "') C ")

			' The subquery C lets TOP 1 1 report only whether a row exists. lnCheck is 1 on a
			' match and 0 otherwise, so duplicate matches still give True.
			lnCheck = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loCmd, False).FirstOrDefault

			If lnCheck = 1 Then
				lbResult = True
			Else
				lbResult = False
			End If
			Logger.Log.Debug("Execute Query : " & lcQuery)
		Catch ex As Exception
			loEx.Add(ex)
			Logger.Log.Error(ex.Message)
		Finally
			If IsNothing(loCmd) = False Then
				If loCmd.State <> ConnectionState.Closed Then
					loCmd.Close()
				End If
				loCmd.Dispose()
				loCmd = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return lbResult
	End Function
End Class
