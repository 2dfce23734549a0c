' Backs a tenant maintenance screen. It reads a property's tenants together with their units and
' documents, saves a tenant header and its unit list through one stored procedure, deletes tenants
' through that same procedure, and stores uploaded tenant documents. Each data method opens its
' own connection from R_Db and gathers failures into an R_Exception instead of throwing at once.
' It then closes and disposes the connection in Finally, and only after that throws whatever was
' gathered. Add, delete and upload first run an existence query and stop with a resource message
' when it finds a row. Every value reaches the SQL text through EscapeSqlValue, which does the
' quoting for all callers.
Imports System.Data.Common
Imports System.Transactions
Imports BPM00200Common
Imports R_BackEnd
Imports R_Common

Public Class BPM00200CLS
    Inherits R_BusinessObject(Of BPM00200DTO)
    Implements R_IAttachFile

	''' <summary>
	''' Turns a value into text for a quoted SQL literal: Nothing becomes an empty string and each
	''' single quote is doubled, so O'Neil becomes O''Neil and stays inside the surrounding quotes.
	''' </summary>
	Private Shared Function EscapeSqlValue(ByVal poValue As Object) As String
		If poValue Is Nothing Then Return ""
		Return poValue.ToString().Replace("'", "''")
	End Function

	''' <summary>
	''' Deletes a tenant only when no transaction header for that property and tenant has a status
	''' at or below '08'. Otherwise it reports PSDEL and runs nothing.
	''' </summary>
	Protected Overrides Sub R_Deleting(ByVal poEntity As BPM00200DTO)
		Dim loEx As New R_Exception()
		Dim loDb As New R_Db()
		Dim loConn As DbConnection
		Dim lcQuery As String

		Try
			loConn = loDb.GetConnection("")

			Dim lcErr As Integer

			With poEntity

				' The status is compared as text, so a row with '05' blocks the delete while one
				' with '09' does not. Any matching row makes the query return 1.
				lcQuery = String.Format(" SELECT TOP 1 1 " & _
										" FROM BPT_TRANSACTION_HD (NOLOCK)  " & _
										" WHERE CPROPERTY_ID = '{0}' " & _
										"AND CTENANT_ID = '{1}' " & _
										" AND CTRANSACTION_STATUS <= '08'",
										EscapeSqlValue(.CPROPERTY_ID),
										EscapeSqlValue(.CTENANT_ID))

				' FirstOrDefault yields 0 when no row matches, so only a found row gives 1.
				lcErr = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

				If lcErr = 1 Then
					loEx.Add(R_Utility.R_GetError(GetType(BPM00200BackResources.Resources_Dummy_Class), "PSDEL", Nothing, ""))
					' Exit Try skips the procedure but still runs Finally. The PSDEL error is
					' raised by ThrowExceptionIfErrors once the connection is closed.
					Exit Try
				End If

				' The procedure receives the same argument list as add and edit, in the same
				' order, with 'DELETE' as the mode and no unit list. The text is used as
				' concatenated.
				lcQuery = ("EXEC RSP_BP_MAINTAIN_TENANT " & _
						  "'" & EscapeSqlValue(.CPROPERTY_ID) & "', " & _
						  " '" & EscapeSqlValue(.CTENANT_ID) & "', " & _
						  " '" & EscapeSqlValue(.CTENANT_NAME) & "', " & _
						  " '" & EscapeSqlValue(.CID_NO) & "', " & _
						  " '" & EscapeSqlValue(.CNPWP_NO) & "', " & _
						  " '" & EscapeSqlValue(.CTENANT_ADDRESS) & "', " & _
						  " '" & EscapeSqlValue(.CPHONE_NO1) & "', " & _
						  " '" & EscapeSqlValue(.CPHONE_NO2) & "', " & _
						  " '" & EscapeSqlValue(.CEMAIL_ADDRESS) & "', " & _
						  " '" & EscapeSqlValue(.CUSER_ID) & "', " & _
						  "'" & "DELETE" & "' ")

				loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)
			End With
		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		' Raises PSDEL or any caught exception. With neither, the delete returns normally.
		loEx.ThrowExceptionIfErrors()
	End Sub

	''' <summary>
	''' Reads one tenant by property and tenant ID and adds the property name from BPM_PROPERTY.
	''' </summary>
	Protected Overrides Function R_Display(ByVal poEntity As BPM00200DTO) As BPM00200DTO
		Dim loEx As New R_Exception()
		Dim loResult As New BPM00200DTO
		Dim loDb As New R_Db()
		Dim loConn As DbConnection

		Try
			loConn = loDb.GetConnection("")

			Dim lcQuery As String

			' Because of the inner join, a tenant whose property row is missing is not found.
			lcQuery = String.Format("SELECT A.CPROPERTY_ID, B.CPROPERTY_NAME, A.CTENANT_ID, A.CTENANT_NAME, " & _
									"A.CID_NO, A.CNPWP_NO, A.CTENANT_ADDRESS, A.CPHONE_NO1, A.CPHONE_NO2, A.CEMAIL_ADDRESS " & _
									"FROM BPM_TENANT A (NOLOCK) INNER JOIN BPM_PROPERTY B (NOLOCK) ON A.CPROPERTY_ID = B.CPROPERTY_ID " & _
									"WHERE A.CPROPERTY_ID = '" & EscapeSqlValue(poEntity.CPROPERTY_ID) & "' AND A.CTENANT_ID = '" & EscapeSqlValue(poEntity.CTENANT_ID) & "' ")

			' FirstOrDefault returns Nothing when no row matches and replaces the empty DTO
			' created above, so callers get Nothing rather than a blank record.
			loResult = loDb.SqlExecObjectQuery(Of BPM00200DTO)(lcQuery, loConn, False).FirstOrDefault

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loResult
	End Function

	''' <summary>
	''' Builds one SQL batch per save. The batch declares a table variable of type
	''' RDT_TENANT_PROPERTY_LIST, fills it from OTENANT_PROPERTY_LIST, and passes it to
	''' RSP_BP_MAINTAIN_TENANT with mode ADD or EDIT. Modes other than add and edit run nothing.
	''' </summary>
	Protected Overrides Sub R_Saving(ByVal poNewEntity As BPM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
		Dim loEx As New R_Exception()
		Dim loDb As New R_Db()
		Dim loConn As DbConnection
		Dim lcQuery As String

		Try
			loConn = loDb.GetConnection("")

			Dim lcErr As Integer

			lcQuery = String.Format(" SELECT TOP 1 1 " & _
										" FROM BPM_TENANT (NOLOCK)  " & _
										" WHERE CPROPERTY_ID = '{0}' " & _
										"AND CTENANT_ID = '{1}' ",
										EscapeSqlValue(poNewEntity.CPROPERTY_ID),
										EscapeSqlValue(poNewEntity.CTENANT_ID))

			' The existence check runs in both modes, but only add mode acts on it. Edit goes
			' straight to the procedure.
			lcErr = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

			With poNewEntity

				If poCRUDMode = eCRUDMode.AddMode Then
					Dim lnCount As Integer = 1

					' A tenant ID that already exists for the property stops the add with PSADD
					' before anything is written.
					If lcErr = 1 Then
						loEx.Add(R_Utility.R_GetError(GetType(BPM00200BackResources.Resources_Dummy_Class), "PSADD", Nothing, ""))
						Exit Try
					End If

					' With no units, the batch still declares the empty table variable, because
					' the EXEC always names @CTENANT_PROPERTY_LIST.
					If poNewEntity.OTENANT_PROPERTY_LIST.Count > 0 Then
						lcQuery = String.Format(" DECLARE @CTENANT_PROPERTY_LIST AS RDT_TENANT_PROPERTY_LIST " & _
												" INSERT INTO @CTENANT_PROPERTY_LIST " & _
												" VALUES ")

						For Each loItem In poNewEntity.OTENANT_PROPERTY_LIST
							If loItem IsNot Nothing Then
								' Each row gets lnCount as its third, unquoted column, which
								' numbers the rows from 1 in list order. Every row text ends with
								' a comma.
								lcQuery = lcQuery & String.Format(" ('{0}','{1}'," & lnCount & ",'{2}','{3}','{4}','{5}','{6}','{7}'),", _
																  EscapeSqlValue(loItem.CPROPERTY_ID), EscapeSqlValue(loItem.CTENANT_ID), _
																  EscapeSqlValue(loItem.CBUILDING_NAME), EscapeSqlValue(loItem.CFLOOR_NAME), EscapeSqlValue(loItem.CUNIT_ID), EscapeSqlValue(loItem.CUNIT_TYPE_NAME), _
																  EscapeSqlValue(loItem.CAGGREEMENT_NO), EscapeSqlValue(loItem.CAGGREEMENT_STATUS))
							Else
								' A Nothing entry ends the loop, so entries after it are not sent
								' and the numbering stops there.
								Exit For
							End If
							lnCount = lnCount + 1
						Next
						' Drops the trailing comma of the last row. With two units the text ends
						' in "(…,1,…), (…,2,…)," and becomes "(…,1,…), (…,2,…);" before the EXEC
						' is appended.
						lcQuery = Left(lcQuery, lcQuery.Length - 1)
						lcQuery = lcQuery & ";"

					Else
						lcQuery = String.Format(" DECLARE @CTENANT_PROPERTY_LIST AS RDT_TENANT_PROPERTY_LIST ")
					End If

					' The ten header values go in this order: property, tenant, name, ID number,
					' NPWP number, address, both phones, email, user. The mode and the table
					' variable follow them.
					lcQuery &= String.Format("EXEC RSP_BP_MAINTAIN_TENANT '{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', '{7}', '{8}', '{9}', 'ADD', @CTENANT_PROPERTY_LIST",
									EscapeSqlValue(.CPROPERTY_ID),
									EscapeSqlValue(.CTENANT_ID),
									EscapeSqlValue(.CTENANT_NAME),
									EscapeSqlValue(.CID_NO),
									EscapeSqlValue(.CNPWP_NO),
									EscapeSqlValue(.CTENANT_ADDRESS),
									EscapeSqlValue(.CPHONE_NO1),
									EscapeSqlValue(.CPHONE_NO2),
									EscapeSqlValue(.CEMAIL_ADDRESS),
									EscapeSqlValue(.CUSER_ID))

					loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

				ElseIf poCRUDMode = eCRUDMode.EditMode Then

					' Edit builds the unit list exactly as add does, so any change to the row
					' layout has to be made in both branches.
					Dim lnCount As Integer = 1

					If poNewEntity.OTENANT_PROPERTY_LIST.Count > 0 Then
						lcQuery = String.Format(" DECLARE @CTENANT_PROPERTY_LIST AS RDT_TENANT_PROPERTY_LIST " & _
												" INSERT INTO @CTENANT_PROPERTY_LIST " & _
												" VALUES ")

						For Each loItem In poNewEntity.OTENANT_PROPERTY_LIST
							If loItem IsNot Nothing Then
								lcQuery = lcQuery & String.Format(" ('{0}','{1}'," & lnCount & ",'{2}','{3}','{4}','{5}','{6}','{7}'),", _
																  EscapeSqlValue(loItem.CPROPERTY_ID), EscapeSqlValue(loItem.CTENANT_ID), _
																  EscapeSqlValue(loItem.CBUILDING_NAME), EscapeSqlValue(loItem.CFLOOR_NAME), EscapeSqlValue(loItem.CUNIT_ID), EscapeSqlValue(loItem.CUNIT_TYPE_NAME), _
																  EscapeSqlValue(loItem.CAGGREEMENT_NO), EscapeSqlValue(loItem.CAGGREEMENT_STATUS))
							Else
								Exit For
							End If
							lnCount = lnCount + 1
						Next
						lcQuery = Left(lcQuery, lcQuery.Length - 1)
						lcQuery = lcQuery & ";"
					Else
						lcQuery = String.Format(" DECLARE @CTENANT_PROPERTY_LIST AS RDT_TENANT_PROPERTY_LIST ")
					End If

					lcQuery &= String.Format("EXEC RSP_BP_MAINTAIN_TENANT '{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', '{7}', '{8}', '{9}', 'EDIT', @CTENANT_PROPERTY_LIST",
									EscapeSqlValue(.CPROPERTY_ID),
									EscapeSqlValue(.CTENANT_ID),
									EscapeSqlValue(.CTENANT_NAME),
									EscapeSqlValue(.CID_NO),
									EscapeSqlValue(.CNPWP_NO),
									EscapeSqlValue(.CTENANT_ADDRESS),
									EscapeSqlValue(.CPHONE_NO1),
									EscapeSqlValue(.CPHONE_NO2),
									EscapeSqlValue(.CEMAIL_ADDRESS),
									EscapeSqlValue(.CUSER_ID))

					loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
				End If


			End With
		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		' Errors from the PSADD check or from a failed batch are thrown here, after the connection
		' has been closed.
		If loEx.Haserror Then
			loEx.ThrowExceptionIfErrors()
		End If
	End Sub

	''' <summary>
	''' Fills the property dropdown for a company and user. The columns are renamed to CCODE and
	''' CNAME so they map onto the stream DTO.
	''' </summary>
	Public Function GetCmbProperty(ByVal poParam As BPM00200DTO) As List(Of BPM00200StreamDTO)
		Dim loEx As New R_Exception()
		Dim loDb As New R_Db()
		Dim loConn As DbConnection
		Dim lcQuery As String

		Dim loRtn As New List(Of BPM00200StreamDTO)

		Try
			loConn = loDb.GetConnection("")

			lcQuery = String.Format("SELECT CPROPERTY_ID as CCODE, CPROPERTY_NAME as CNAME " & _
									"FROM RFT_GET_PROPERTY_LIST ('{0}', '{1}', 0,1,0)",
									EscapeSqlValue(poParam.CCOMPANY_ID),
									EscapeSqlValue(poParam.CUSER_ID))

			loRtn = loDb.SqlExecObjectQuery(Of BPM00200StreamDTO)(lcQuery, loConn, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loRtn
	End Function

	''' <summary>
	''' Lists every tenant of one property, sorted by tenant ID, with only the columns a list view
	''' needs.
	''' </summary>
	Public Function GetTenantList(ByVal pcPropertyId As String) As List(Of BPM00200StreamDTO)
		Dim loEx As New R_Exception()
		Dim loDb As New R_Db()
		Dim loConn As DbConnection
		Dim lcQuery As String

		Dim loRtn As New List(Of BPM00200StreamDTO)

		Try
			loConn = loDb.GetConnection("")

			lcQuery = String.Format("SELECT A.CTENANT_ID, A.CTENANT_NAME, A.CTENANT_ADDRESS, A.CPHONE_NO1, A.CEMAIL_ADDRESS " & _
									"FROM BPM_TENANT A (NOLOCK) WHERE A.CPROPERTY_ID = '" & EscapeSqlValue(pcPropertyId) & "' ORDER BY A.CTENANT_ID ASC ")

			loRtn = loDb.SqlExecObjectQuery(Of BPM00200StreamDTO)(lcQuery, loConn, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loRtn
	End Function

	''' <summary>
	''' Returns the unit rows stored for one tenant, including CSEQ_NO next to the unit details.
	''' </summary>
	Public Function GetTenantPropertyList(ByVal pcPropertyId As String, ByVal pcTenantId As String) As List(Of BPM00200StreamDTO)
		Dim loEx As New R_Exception()
		Dim loDb As New R_Db()
		Dim loConn As DbConnection
		Dim lcQuery As String

		Dim loRtn As New List(Of BPM00200StreamDTO)

		Try
			loConn = loDb.GetConnection("")

			lcQuery = String.Format("SELECT CPROPERTY_ID, CTENANT_ID, CSEQ_NO, CBUILDING_NAME, CFLOOR_NAME, " & _
									"CUNIT_ID,CUNIT_TYPE_NAME, CAGGREEMENT_NO, CSTRATA_STATUS, CLEASE_STATUS " & _
									"FROM BPM_TENANT_PROPERTY (NOLOCK) " & _
									"WHERE CPROPERTY_ID = '" & EscapeSqlValue(pcPropertyId) & "' " & _
									"AND CTENANT_ID = '" & EscapeSqlValue(pcTenantId) & "' ")

			loRtn = loDb.SqlExecObjectQuery(Of BPM00200StreamDTO)(lcQuery, loConn, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loRtn
	End Function

	''' <summary>
	''' Returns the documents of one tenant. OFILE_NAME is the column that R_AttachFile fills with
	''' the uploaded content.
	''' </summary>
	Public Function GetTenantDocList(ByVal pcPropertyId As String, ByVal pcTenantId As String) As List(Of BPM00200StreamDTO)
		Dim loEx As New R_Exception()
		Dim loDb As New R_Db()
		Dim loConn As DbConnection
		Dim lcQuery As String

		Dim loRtn As New List(Of BPM00200StreamDTO)

		Try
			loConn = loDb.GetConnection("")

			lcQuery = String.Format("SELECT CPROPERTY_ID, CTENANT_ID, CDOCUMENT_TYPE, OFILE_NAME " & _
									"FROM BPM_TENANT_DOCUMENT (NOLOCK) " & _
									"WHERE CPROPERTY_ID = '" & EscapeSqlValue(pcPropertyId) & "' " & _
									"AND CTENANT_ID = '" & EscapeSqlValue(pcTenantId) & "' ")

			loRtn = loDb.SqlExecObjectQuery(Of BPM00200StreamDTO)(lcQuery, loConn, False)

		Catch ex As Exception
			loEx.Add(ex)
		Finally
			If loConn IsNot Nothing Then
				If loConn.State <> ConnectionState.Closed Then
					loConn.Close()
				End If
				loConn.Dispose()
				loConn = Nothing
			End If
		End Try

		loEx.ThrowExceptionIfErrors()

		Return loRtn
	End Function

	''' <summary>
	''' Stores an uploaded document for a tenant. Property, tenant, document type and file content
	''' come from UserParameters, looked up by key without regard to case. Only one row per
	''' property, tenant and document type is allowed, so a second upload of the same type is
	''' refused with PSADDDOC. After a pass without errors, the upload status is written with
	''' RSP_WriteUploadProcessStatus.
	''' </summary>
	Public Sub R_AttachFile(ByVal poAttachFile As R_Common.R_AttachFilePar) Implements R_Common.R_IAttachFile.R_AttachFile
        Dim loEx As New R_Exception
        Dim loDb As New R_Db
        Dim loConn As DbConnection
        Dim loCmd As DbCommand
        Dim loPar As DbParameter
        Dim lcQuery As String
        Dim lcStatus As String = ""

        ' The connection, command and parameter are taken before Try, so an exception here leaves
        ' the method directly instead of being gathered into loEx.
        loConn = loDb.GetConnection("")
        loCmd = loDb.GetCommand("", 0)
        loPar = loDb.GetParameter("")
        Try
            ' With no user parameters nothing is inserted, yet the status below is still written.
            If poAttachFile.UserParameters.Count > 0 Then
                Dim lcPropertyId = poAttachFile.UserParameters.Where(Function(x) x.Key.Equals("CPROPERTY_ID", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
                Dim lcTenantId = poAttachFile.UserParameters.Where(Function(x) x.Key.Equals("CTENANT_ID", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
                Dim lcDocumentType = poAttachFile.UserParameters.Where(Function(x) x.Key.Equals("CDOCUMENT_TYPE", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
                Dim lcAttachFile = poAttachFile.UserParameters.Where(Function(x) x.Key.Equals("AttachFile", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
                Dim lcAttachFileName = poAttachFile.UserParameters.Where(Function(x) x.Key.Equals("AttachFileName", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
                Dim lcFileExtension = poAttachFile.File.FileExtension
                Dim lcErr As Integer

                ' Pairs with R_SP_Get_Exception below, whose result is added to loEx after the
                ' transaction block.
                R_ExternalException.R_SP_Init_Exception(loConn)
                ' The duplicate check and the insert run in one ambient transaction. Leaving the
                ' Using block without Complete, as the duplicate branch does, rolls it back.
                Using loTrans As New TransactionScope(TransactionScopeOption.Required)

                    lcQuery = String.Format(" SELECT TOP 1 1 " &
                                            " FROM BPM_TENANT_DOCUMENT (NOLOCK)  " &
                                            " WHERE CPROPERTY_ID = '{0}' " &
                                            "AND CTENANT_ID = '{1}' " &
                                            "AND CDOCUMENT_TYPE = '{2}'",
                                            EscapeSqlValue(lcPropertyId),
                                            EscapeSqlValue(lcTenantId),
                                            EscapeSqlValue(lcDocumentType))

                    lcErr = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                    ' Exit Try also skips the status write, so a refused upload reports only
                    ' PSADDDOC.
                    If lcErr = 1 Then
                        loEx.Add(R_Utility.R_GetError(GetType(BPM00200BackResources.Resources_Dummy_Class), "PSADDDOC", Nothing, ""))
                        Exit Try
                    End If

                    ' Both dates take @DATENOW from RFN_GET_DB_tODAY for the company, and {3}
                    ' fills both the creator and the updater with the uploading user. The file
                    ' content is not spliced into the text but passed as @oPhoto.
                    lcQuery = String.Format("DECLARE @DATENOW DATETIME =dbo.RFN_GET_DB_tODAY ('" & EscapeSqlValue(poAttachFile.Key.COMPANY_ID) & "') " & _
                                            "INSERT INTO BPM_TENANT_DOCUMENT (CPROPERTY_ID,CTENANT_ID,CDOCUMENT_TYPE,OFILE_NAME, " &
                                            "CCREATE_BY,DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " & _
                                            " VALUES " &
                                            "('{0}','{1}','{2}',@oPhoto, " &
                                            "        '{3}',@DATENOW,'{3}',@DATENOW)",
                                            EscapeSqlValue(lcPropertyId),
                                            EscapeSqlValue(lcTenantId),
                                            EscapeSqlValue(lcDocumentType),
                                            EscapeSqlValue(poAttachFile.Key.USER_ID))

                    loCmd.CommandText = lcQuery

                    ' A fresh parameter is taken so the command carries a single @oPhoto, typed
                    ' Binary and holding the AttachFile value.
                    loPar = loDb.GetParameter("")
                    With loPar
                        .ParameterName = "@oPhoto"
                        .DbType = DbType.Binary
                        .Value = lcAttachFile
                    End With
                    loCmd.Parameters.Add(loPar)
                    loDb.SqlExecNonQuery(loConn, loCmd, False)
                    ' Complete marks the transaction to commit when the Using block ends.
                    loTrans.Complete()
                End Using
            End If

            loEx.Add(R_ExternalException.R_SP_Get_Exception(loConn))
            lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}', '{5}'"
            ' Reports the upload under the trimmed key GUID with the message Save Complete.
            lcQuery = String.Format(lcQuery, EscapeSqlValue(poAttachFile.Key.COMPANY_ID), EscapeSqlValue(poAttachFile.Key.USER_ID), EscapeSqlValue(poAttachFile.Key.KEY_GUID.Trim), 1, "Save Complete", 1)
            loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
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

End Class
