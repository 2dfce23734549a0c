' Stores, lists, shows and deletes company email templates and the files embedded in them. The
' deleting, saving, listing and viewing methods each get their own connection from R_Db. Each of
' them collects any exception into an R_Exception, closes and disposes the connection in Finally,
' and only then rethrows. Saving writes the template row with the body passed as a @BODY
' parameter, then rebuilds the embedded-file rows from the uploaded file keys. It then clears the
' matching split-upload rows through _DeleteData on the same connection. Every value formatted
' into SQL text goes through _EscapeSql first.
Imports System.Data.Common
Imports R_Common
Imports R_BackEnd
Imports SAM02100Common

Public Class SAM02100Cls
	Inherits R_BusinessObject(Of SAM02100DTO)

	''' <summary>
	''' Deletes the template row and then every embedded-file row for the same company and template
	''' ID, both on one connection; if the first statement fails, control jumps to Catch and the
	''' second never runs.
	''' </summary>
	Protected Overrides Sub R_Deleting(ByVal poEntity As SAM02100DTO)
		Dim cmdQuery As String
		Dim loConn As DbConnection
		Dim loDb As New R_Db
		Dim loEx As New R_Exception
		Try
			loConn = loDb.GetConnection()
			cmdQuery = "DELETE GSM_EMAIL_TEMPLATE "
			cmdQuery += "WHERE "
			cmdQuery += "CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}' "
			cmdQuery = String.Format(cmdQuery, _
									 _EscapeSql(poEntity.CCOMPANY_ID), _
									 _EscapeSql(poEntity.CTEMPLATE_ID))
			loDb.SqlExecNonQuery(cmdQuery, loConn, False)

			cmdQuery = "DELETE GSM_EMAIL_EMBEDDED_TEMPLATE "
			cmdQuery += "WHERE "
			cmdQuery += "CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}'"
			cmdQuery = String.Format(cmdQuery, _
									 _EscapeSql(poEntity.CCOMPANY_ID), _
									 _EscapeSql(poEntity.CTEMPLATE_ID))
			loDb.SqlExecNonQuery(cmdQuery, loConn, False)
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
		' Raised only after Finally, so the connection is already closed when the caller sees the
		' error.
		loEx.ThrowExceptionIfErrors()
	End Sub

	Protected Overrides Function R_Display(ByVal poEntity As SAM02100DTO) As SAM02100DTO
		Dim loRtn As SAM02100DTO
		Return loRtn
	End Function

	Protected Overrides Sub R_Saving(ByVal poNewEntity As SAM02100DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
	End Sub

	''' <summary>
	''' CFLAGSAVE selects the mode by exact, case-sensitive match on "ADD" or "EDIT", and the
	''' existing row is looked up first so each mode can reject a duplicate or a missing template.
	''' </summary>
	Public Sub saveData(ByVal poData As R_EmailEngineCommandPar, ByVal poParam As SAM02100DTO)
		Dim cmdQuery As String
		Dim lcQuery As String
		Dim loConn As DbConnection
		Dim loCmd As DbCommand
		Dim loDb As New R_Db()
		Dim loEx As New R_Exception()
		Dim loPar As DbParameter
		Dim loEmpDb As SAM02100DTO
		Dim loTmpData As R_EmailEngineDataPar

		Try
			loConn = loDb.GetConnection()
			loCmd = loDb.GetCommand()

			cmdQuery = "SELECT * "
			cmdQuery += "FROM "
			cmdQuery += "GSM_EMAIL_TEMPLATE (NOLOCK) "
			cmdQuery += "WHERE CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}' "
			cmdQuery = String.Format(cmdQuery, _
									 _EscapeSql(poParam.CCOMPANY_ID), _
									 _EscapeSql(poParam.CTEMPLATE_ID))
			' FirstOrDefault yields Nothing when no row matches, which is the condition both
			' branches below test.
			loEmpDb = loDb.SqlExecObjectQuery(Of SAM02100DTO)(cmdQuery, loConn, False).FirstOrDefault()

			If poParam.CFLAGSAVE = "ADD" Then
				If loEmpDb IsNot Nothing Then
					Throw New Exception("Template ID " & poParam.CTEMPLATE_ID.Trim & " Already Exist")
				Else
					cmdQuery = "INSERT INTO GSM_EMAIL_TEMPLATE (CCOMPANY_ID, CTEMPLATE_ID, CTEMPLATE_DESC, CTEMPLATE_BODY) "
					cmdQuery += "VALUES('{0}', '{1}', N'{2}', @BODY)"
					cmdQuery = String.Format(cmdQuery, _
											 _EscapeSql(poParam.CCOMPANY_ID), _
											 _EscapeSql(poParam.CTEMPLATE_ID), _
											 _EscapeSql(poParam.CTEMPLATE_DESC))
				End If
			ElseIf poParam.CFLAGSAVE = "EDIT" Then
				If loEmpDb Is Nothing Then
					Throw New Exception("Template ID " & poParam.CTEMPLATE_ID.Trim & " Not Found")
				Else

					' Old embedded rows are removed before the update so the inserts further down
					' replace the file set instead of adding to it.
					cmdQuery = "DELETE GSM_EMAIL_EMBEDDED_TEMPLATE "
					cmdQuery += "WHERE "
					cmdQuery += "CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}'"
					cmdQuery = String.Format(cmdQuery, _
											 _EscapeSql(poParam.CCOMPANY_ID), _
											 _EscapeSql(poParam.CTEMPLATE_ID))
					loDb.SqlExecNonQuery(cmdQuery, loConn, False)

					cmdQuery = "UPDATE GSM_EMAIL_TEMPLATE "
					cmdQuery += "SET "
					cmdQuery += "CTEMPLATE_DESC = N'{0}', "
					cmdQuery += "CTEMPLATE_BODY = @BODY "
					cmdQuery += "WHERE CCOMPANY_ID = '{1}' AND CTEMPLATE_ID = '{2}'"
					cmdQuery = String.Format(cmdQuery, _
											 _EscapeSql(poParam.CTEMPLATE_DESC), _
											 _EscapeSql(poParam.CCOMPANY_ID), _
											 _EscapeSql(poParam.CTEMPLATE_ID))

				End If
			End If

			' Both the INSERT and the UPDATE refer to @BODY, so the message body is bound as a
			' typed string parameter rather than formatted into the text.
			loCmd.CommandText = cmdQuery

			loPar = loDb.GetParameter()
			With loPar
				.ParameterName = "@BODY"
				.DbType = DbType.String
				.Value = CStr(poData.Message.EMAIL_BODY)
			End With
			loCmd.Parameters.Add(loPar)

			loDb.SqlExecNonQuery(loConn, loCmd, False)
			' When Embeddeds is Nothing, the template is saved without embedded rows; on edit, its
			' old rows are already gone.
			If poData.Embeddeds IsNot Nothing Then
				For Each loItem As R_EmailEngineBackFile In poData.Embeddeds

					lcQuery = "INSERT INTO GSM_EMAIL_EMBEDDED_TEMPLATE(CCOMPANY_ID, CTEMPLATE_ID, CFILE_ID, CFILE_EXTENSION, OFILE) "
					' Placeholders run out of order: {6} is the company ID and {0} the template
					' ID. OFILE is built in the database by dbo.RFN_CombineByte from the upload
					' key's company, user and GUID. For example, template T1 and file F1 with key
					' (C, U, G) give
					' VALUES('<company>','T1','F1','<ext>',dbo.RFN_CombineByte('C','U','G')).
					lcQuery += "VALUES('{6}','{0}','{1}','{2}',dbo.RFN_CombineByte('{3}','{4}','{5}'))"

					lcQuery = String.Format(lcQuery, _EscapeSql(poParam.CTEMPLATE_ID.Trim), _EscapeSql(loItem.FileId.Trim), _EscapeSql(loItem.FileExtension.Trim), _EscapeSql(loItem.Key.COMPANY_ID.Trim), _EscapeSql(loItem.Key.USER_ID.Trim), _EscapeSql(loItem.Key.KEY_GUID.Trim), _EscapeSql(poParam.CCOMPANY_ID))

					loDb.SqlExecNonQuery(lcQuery, loConn, False)
				Next

			End If

			' Runs only after every insert has passed these same keys to RFN_CombineByte, so each
			' key's split-upload rows are cleared once they have been used.
			If poData.Embeddeds IsNot Nothing Then

				For Each loItem As R_EmailEngineBackFile In poData.Embeddeds
					' Only the Key member is filled, because that is all _DeleteData reads.
					loTmpData.Key = loItem.Key
					_DeleteData(loConn, loTmpData)
				Next

			End If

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

	''' <summary>
	''' Returns the templates of company pcParam with LHAVE_EMBEDDED set by one extra query per
	''' template. A company with no templates gives an empty list and the loop never runs.
	''' </summary>
	Public Function getTemplateList(ByVal pcParam As String) As List(Of SAM02100DTOnon)
		Dim lcQuery As String
		Dim lcQueryEmbedded As String
		Dim loConn As DbConnection
		Dim loDb As New R_Db()
		Dim loEx As New R_Exception()
		Dim loRtn As List(Of SAM02100DTOnon)

		Dim loEmbeddedGet As SAM02100DTOnon
		Try
			loConn = loDb.GetConnection()

			lcQuery = "SELECT CCOMPANY_ID, CTEMPLATE_ID, CTEMPLATE_DESC FROM "
			lcQuery += "GSM_EMAIL_TEMPLATE (NOLOCK) "
			lcQuery += "WHERE CCOMPANY_ID = '{0}'"
			lcQuery = String.Format(lcQuery, _EscapeSql(pcParam))

			loRtn = loDb.SqlExecObjectQuery(Of SAM02100DTOnon)(lcQuery, loConn, False)

			lcQueryEmbedded = "SELECT CTEMPLATE_ID FROM "
			lcQueryEmbedded += "GSM_EMAIL_EMBEDDED_TEMPLATE (NOLOCK) "
			lcQueryEmbedded += "WHERE CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}'"

			For Each loItem As SAM02100DTOnon In loRtn
				loEmbeddedGet = New SAM02100DTOnon
				Dim lcTemp As String = ""

				lcTemp = String.Format(lcQueryEmbedded, _EscapeSql(loItem.CCOMPANY_ID), _EscapeSql(loItem.CTEMPLATE_ID))
				' Only the existence of a row matters here, so the first match, or Nothing, is
				' enough to set the flag.
				loEmbeddedGet = loDb.SqlExecObjectQuery(Of SAM02100DTOnon)(lcTemp, loConn, False).FirstOrDefault()

				If loEmbeddedGet IsNot Nothing Then
					loItem.LHAVE_EMBEDDED = True
				Else
					loItem.LHAVE_EMBEDDED = False
				End If
			Next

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
	''' Works on the caller's open connection and leaves it open. Any error is rethrown, and in
	''' saveData that lands in its Catch, ending the loop of deletions.
	''' </summary>
	Private Sub _DeleteData(ByVal poConn As DbConnection, ByVal poData As R_EmailEngineDataPar)
		Dim lcQuery As String
		Dim loEx As New R_Exception
		Dim loDb As New R_Db

		Try
			lcQuery = "Delete GST_SPLIT_UPLOAD  where CCOMPANY_ID='" & _EscapeSql(poData.Key.COMPANY_ID.Trim) & "' "
			lcQuery = lcQuery & "And CUSER_ID='" & _EscapeSql(poData.Key.USER_ID.Trim) & "' "
			lcQuery = lcQuery & "And CKEY_GUID='" & _EscapeSql(poData.Key.KEY_GUID.Trim) & "' "
			loDb.SqlExecNonQuery(lcQuery, poConn, False, 0)
		Catch ex As Exception
			loEx.Add(ex)
		End Try
		loEx.ThrowExceptionIfErrors()
	End Sub

	''' <summary>
	''' Returns one ViewDTO per embedded file, each carrying the template body. A template without
	''' files yields one item holding only the body, and an unknown template yields an empty list.
	''' </summary>
	Public Function getViewTemplate(ByVal pcCompId As String, ByVal pcTemplateId As String) As List(Of ViewDTO)
		Dim lcQuery As String
		Dim lcQueryEmbedded As String
		Dim loConn As DbConnection
		Dim loRtn As New List(Of ViewDTO)
		Dim loDb As New R_Db()
		Dim loEx As New R_Exception()

		Dim loEmbeddedGet As SAM02100DTOnon

		Try
			loConn = loDb.GetConnection()

			lcQuery = "SELECT CCOMPANY_ID, CTEMPLATE_ID, CTEMPLATE_DESC, CTEMPLATE_BODY FROM "
			lcQuery += "GSM_EMAIL_TEMPLATE (NOLOCK) "
			lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}'"
			lcQuery = String.Format(lcQuery, _EscapeSql(pcCompId), _EscapeSql(pcTemplateId))

			loEmbeddedGet = loDb.SqlExecObjectQuery(Of SAM02100DTOnon)(lcQuery, loConn, False).FirstOrDefault()

			If loEmbeddedGet IsNot Nothing Then
				lcQueryEmbedded = "SELECT CFILE_ID, OFILE FROM "
				lcQueryEmbedded += "GSM_EMAIL_EMBEDDED_TEMPLATE (NOLOCK) "
				lcQueryEmbedded += "WHERE CCOMPANY_ID = '{0}' AND CTEMPLATE_ID = '{1}'"
				lcQueryEmbedded = String.Format(lcQueryEmbedded, _EscapeSql(loEmbeddedGet.CCOMPANY_ID), _EscapeSql(loEmbeddedGet.CTEMPLATE_ID))

				' The file rows are queried with the company and template ID read back from the
				' template row, not the raw arguments.
				loRtn = loDb.SqlExecObjectQuery(Of ViewDTO)(lcQueryEmbedded, loConn, False)

				' For example, two files give two items that share the same body, while zero files
				' give one item so the body can still be shown.
				If loRtn.Count = 0 Then
					loRtn.Add(New ViewDTO() With {.CTEMPLATE_BODY = loEmbeddedGet.CTEMPLATE_BODY})
				Else
					For Each loItem As ViewDTO In loRtn
						loItem.CTEMPLATE_BODY = loEmbeddedGet.CTEMPLATE_BODY
					Next
				End If
			End If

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
	''' Doubles each single quote so the value stays inside its quoted literal; for example, it's
	''' becomes it''s. Nothing is passed through unchanged, and String.Format then inserts it as
	''' empty text.
	''' </summary>
	Private Function _EscapeSql(ByVal pcValue As String) As String
		If pcValue Is Nothing Then
			Return Nothing
		End If
		Return pcValue.Replace("'", "''")
	End Function

End Class
