' Reads and maintains the rate-type rows of GSM_RATETYPE for one company, as the business object
' for SAM00110DTO. A list query returns every rate type of a company, and the overridden display,
' delete and save hooks handle single records. Each method opens its own connection and builds SQL
' text with the quotes in every value doubled. It gathers failures and business errors in an
' R_Exception, closes the connection in Finally, and only then throws what was gathered. Deleting
' is refused while GSM_CURRENCY_RATE still uses the code, and saving enforces a unique code on add
' and a unique description per company.
Imports R_BackEnd
Imports R_Common
Imports SAM00100Common

Public Class SAM00110Cls
    Inherits R_BusinessObject(Of SAM00110DTO)

    ''' <summary>
    ''' Returns the company's rate types ordered by code, where poParam is the company id. An empty
    ''' list comes back when the company has none, while any database error is rethrown after the
    ''' connection is closed.
    ''' </summary>
    Public Function getListRateType(poParam As String) As List(Of SAM00100StreamingDTO)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loResult As New List(Of SAM00100StreamingDTO)
        Dim loEx As New R_Exception
        Dim loConn As System.Data.Common.DbConnection

        loDb = New R_Db()
        loConn = loDb.GetConnection()


        Try

            Dim lcCompanyID As String = R_Utility.R_GetStreamingContext("cCompanyId")

            ' Each single quote in the company id is doubled, so an id like AB'C becomes 'AB''C'
            ' inside the WHERE literal.
            lcQuery = String.Format("SELECT CRATETYPE_CODE AS cRateTypeCode, " & _
                                       "CRATETYPE_DESCRIPTION AS cRateTypeDesc, " & _
                                       "CCREATE_BY as cCreateBy, " & _
                                       "DCREATE_DATE as dCreateDate, " & _
                                       "CUPDATE_BY AS cUpdateBy, " & _
                                       "DUPDATE_DATE as dUpdatedate  " & _
                                       "FROM GSM_RATETYPE " & _
                                       "WHERE CCOMPANY_ID='" & Replace(poParam, "'", "''") & "'" & _
                                       "ORDER BY CRATETYPE_CODE ASC")

            loResult = loDb.SqlExecObjectQuery(Of SAM00100StreamingDTO)(lcQuery, loConn, False)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs on success and failure alike, so the connection is closed and disposed before
            ' the gathered errors are thrown.
            If Not loConn Is Nothing Then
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
    ''' Deletes one rate type unless currency rates of the same company still reference its code; in
    ''' that case it adds the PSDELETE message to the errors instead of deleting.
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As SAM00110DTO)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loEx As New R_Exception
        Dim loConn As System.Data.Common.DbConnection
        Dim lcMessage As String

        Dim lnExistCur As Integer = 0


        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try

            ' TOP 1 1 returns a single 1 when any reference exists, and FirstOrDefault turns an
            ' empty result into 0, so lnExistCur > 0 means the code is in use.
            lcQuery = "SELECT TOP 1 1 FROM GSM_CURRENCY_RATE " & _
                      "WHERE CCOMPANY_ID='" & Replace(poEntity.cCompanyId, "'", "''") & "' AND CRATETYPE_CODE='" & Replace(poEntity.cRateTypeCode, "'", "''") & "'"
            lcQuery = String.Format(lcQuery)

            lnExistCur = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault()

            If lnExistCur > 0 Then
                ' Any [CRATETYPE_CODE] placeholder in the resource text is replaced with the
                ' trimmed code, so ' BANK ' shows as BANK.
                lcMessage = R_Utility.R_GetMessage(GetType(SAM00100BackResources.Resources_Dummy_Class), "PSDELETE").ToString()
                lcMessage = lcMessage.Replace("[CRATETYPE_CODE]", poEntity.cRateTypeCode.Trim())

                loEx.Add("PSDELETE", lcMessage)

                ' Leaves the Try so the DELETE never runs; Finally still closes the connection,
                ' and ThrowExceptionIfErrors then raises PSDELETE.
                Exit Try
            End If

            lcQuery = String.Format("DELETE FROM GSM_RATETYPE WHERE CCOMPANY_ID='" & Replace(poEntity.cCompanyId, "'", "''") & "' AND CRATETYPE_CODE='" & Replace(poEntity.cRateTypeCode, "'", "''") & "'")

            lnExistCur = loDb.SqlExecNonQuery(lcQuery, loConn, False)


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
    ''' Reads the single rate type that matches company and code; when no row matches,
    ''' FirstOrDefault yields Nothing and that is what the caller receives.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As SAM00110DTO) As SAM00110DTO
        Dim lcQuery As String
        Dim loResult As SAM00110DTO
        Dim loDb As R_Db
        Dim loEx As New R_Exception
        Dim loConn As System.Data.Common.DbConnection

        loDb = New R_Db()
        loConn = loDb.GetConnection()


        Try

            lcQuery = String.Format("SELECT " & _
                                    "CRATETYPE_CODE AS cRateTypeCode, " & _
                                    "CRATETYPE_DESCRIPTION AS cRateTypeDesc, " & _
                                    "CCREATE_BY as cCreateBy, " & _
                                    "DCREATE_DATE as dCreateDate, " & _
                                    "CUPDATE_BY AS cUpdateBy, " & _
                                    "DUPDATE_DATE as dUpdatedate  " & _
                                    "FROM GSM_RATETYPE where CCOMPANY_ID='" & Replace(poEntity.cCompanyId, "'", "''") & "' and CRATETYPE_CODE='" & Replace(poEntity.cRateTypeCode, "'", "''") & "'")


            loResult = loDb.SqlExecObjectQuery(Of SAM00110DTO)(lcQuery, loConn, False).FirstOrDefault()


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
    ''' Validates and writes one rate type: AddMode inserts, EditMode updates, and any other mode
    ''' only runs the first lookup and writes nothing. Every rejection is reported through the
    ''' gathered errors rather than through a return value.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As SAM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode)

        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loEx As New R_Exception
        Dim loConn As System.Data.Common.DbConnection

        Dim lnExistCur As Integer = 0

        loDb = New R_Db()
        loConn = loDb.GetConnection()


        Try

            With poNewEntity

                ' Checks whether the company already holds this code; the result drives both
                ' branches, as a duplicate in AddMode and as the required record in EditMode.
                lcQuery = String.Format("Select top 1 1 From GSM_RATETYPE (Nolock) Where CCOMPANY_ID='" & Replace(.cCompanyId, "'", "''") & "' AND CRATETYPE_CODE = '" & Replace(.cRateTypeCode, "'", "''") & "'")

                lnExistCur = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault()


                If poCRUDMode = R_Common.eCRUDMode.AddMode Then

                    If lnExistCur > 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(SAM00100BackResources.Resources_Dummy_Class), "PSEXIST"))
                        Exit Try
                    End If

                    ' Looks for another code of the same company that uses this description;
                    ' excluding the record's own code means only a clash with a different code
                    ' counts.
                    lcQuery = "Select top 1 1 From GSM_RATETYPE (Nolock) Where CCOMPANY_ID='" & Replace(.cCompanyId, "'", "''") & "' AND CRATETYPE_DESCRIPTION='" & Replace(.cRateTypeDesc, "'", "''") & "' AND CRATETYPE_CODE <> '" & Replace(.cRateTypeCode, "'", "''") & "'"
                    lnExistCur = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault()

                    If lnExistCur > 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(SAM00100BackResources.Resources_Dummy_Class), "PSDESCEXIST"))
                        Exit Try
                    End If

                    ' Both the create and update stamps take the database's GETDATE(), so the
                    ' DTO's date fields are not written.
                    lcQuery = "INSERT INTO GSM_RATETYPE (CCOMPANY_ID,CRATETYPE_CODE,CRATETYPE_DESCRIPTION," & _
                                                        "CUPDATE_BY,DUPDATE_DATE,CCREATE_BY,DCREATE_DATE) " & _
                                                "VALUES " & _
                                                "(" & _
                                                "'" & Replace(.cCompanyId, "'", "''") & "','" & Replace(.cRateTypeCode, "'", "''") & "','" & Replace(.cRateTypeDesc, "'", "''") & "'," & _
                                                "'" & Replace(.cUpdateBy, "'", "''") & "',GETDATE()," & _
                                                "'" & Replace(.cCreateBy, "'", "''") & "',GETDATE()" & _
                                                ")"

                    lnExistCur = loDb.SqlExecNonQuery(lcQuery, loConn, False)


                ElseIf poCRUDMode = eCRUDMode.EditMode Then
                    If lnExistCur = 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(SAM00100BackResources.Resources_Dummy_Class), "PSNOTFOUND"))
                        Exit Try
                    End If

                    ' Same description test as in AddMode: editing BANK while keeping its text
                    ' passes, but giving it a description already held by CASH returns 1 and
                    ' raises PSDESCEXIST.
                    lcQuery = "Select top 1 1 From GSM_RATETYPE (Nolock) Where CCOMPANY_ID='" & Replace(.cCompanyId, "'", "''") & "' AND CRATETYPE_DESCRIPTION='" & Replace(.cRateTypeDesc, "'", "''") & "' AND CRATETYPE_CODE <> '" & Replace(.cRateTypeCode, "'", "''") & "'"
                    lnExistCur = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault()

                    If lnExistCur > 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(SAM00100BackResources.Resources_Dummy_Class), "PSDESCEXIST"))
                        Exit Try
                    End If

                    ' Only the description and the update stamp change; the code and the creation
                    ' fields stay as they were.
                    lcQuery = "UPDATE GSM_RATETYPE " & _
                              " SET" & _
                              " CRATETYPE_DESCRIPTION='" & Replace(.cRateTypeDesc, "'", "''") & "'," & _
                              "CUPDATE_BY='" & Replace(.cUpdateBy, "'", "''") & "',DUPDATE_DATE=GETDATE()" & _
                              " WHERE CCOMPANY_ID='" & Replace(.cCompanyId, "'", "''") & "' AND CRATETYPE_CODE='" & Replace(.cRateTypeCode, "'", "''") & "'"

                    lnExistCur = loDb.SqlExecNonQuery(lcQuery, loConn, False)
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

        ' Raises whatever was gathered, whether a business error such as PSEXIST, PSDESCEXIST or
        ' PSNOTFOUND or a caught exception; with nothing gathered, the save simply returns.
        loEx.ThrowExceptionIfErrors()

    End Sub
End Class
