Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAM00100Common

''' <summary>
''' Business object for the currencies (SAM_CURRENCY, one list for all companies, keyed by
''' currency code): the grid of SAM00100 (list, get, add, edit, delete), its checks (checkCurr:
''' the code exists; checkDel: a company uses it) and the Excel upload of SAM00110, which
''' R_ProcessAndUploadBack runs here as "SAM00100Back.SAM00100Cls".
''' </summary>
Public Class SAM00100Cls
    Inherits R_BusinessObject(Of SAM00100DTO)
    Implements R_IBatchProcess

    Private Const C_COLUMNS As String = "CCURRENCY_CODE, CCURRENCY_NAME, CCURRENCY_SYMBOL, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE "

    Public Function getCurrList() As List(Of SAM00100StreamingDTO)
        Dim loEx As New R_Exception
        Dim loResult As List(Of SAM00100StreamingDTO) = Nothing

        Try
            loResult = New R_Db().SqlExecObjectQuery(Of SAM00100StreamingDTO)("SELECT " & C_COLUMNS & "FROM SAM_CURRENCY (NOLOCK) ORDER BY CCURRENCY_CODE")
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' True when the currency code is already stored.
    ''' </summary>
    Public Function checkCurr(pcCurrCode As String) As Boolean
        Return _Query("SELECT CCURRENCY_CODE FROM SAM_CURRENCY (NOLOCK) WHERE CCURRENCY_CODE = @CCURRENCY_CODE", "@CCURRENCY_CODE", pcCurrCode).Rows.Count > 0
    End Function

    ''' <summary>
    ''' True when a company has the currency as its local or base currency, so it may not be deleted.
    ''' </summary>
    Public Function checkDel(pcCurrCode As String) As Boolean
        Return _Query("SELECT CCOMPANY_ID FROM SAM_COMPANIES (NOLOCK) WHERE CLOCAL_CURRENCY = @CCURRENCY_CODE OR CBASE_CURRENCY = @CCURRENCY_CODE",
                      "@CCURRENCY_CODE", pcCurrCode).Rows.Count > 0
    End Function

    Protected Overrides Function R_Display(poEntity As SAM00100DTO) As SAM00100DTO
        Return R_Utility.R_ConvertTo(Of SAM00100DTO)(_Query("SELECT " & C_COLUMNS & "FROM SAM_CURRENCY (NOLOCK) WHERE CCURRENCY_CODE = @CCURRENCY_CODE",
                                                            "@CCURRENCY_CODE", poEntity.CCURRENCY_CODE)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Add refuses a code that exists (PSEXIST); the user and time of the save (CUSER_ID, DDATE)
    ''' stamp the row.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As SAM00100DTO, poCRUDMode As eCRUDMode)
        Dim loEx As New R_Exception

        With poNewEntity
            If poCRUDMode = eCRUDMode.AddMode Then
                If checkCurr(.CCURRENCY_CODE) Then
                    loEx.Add(R_Utility.R_GetError(GetType(SAM00100BackResources.Resources_Dummy_Class), "PSEXIST"))
                    loEx.ThrowExceptionIfErrors()
                End If
                _Execute("INSERT INTO SAM_CURRENCY (CCURRENCY_CODE, CCURRENCY_NAME, CCURRENCY_SYMBOL, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CCURRENCY_CODE, @CCURRENCY_NAME, @CCURRENCY_SYMBOL, @CUSER_ID, @DDATE, @CUSER_ID, @DDATE)",
                         "@CCURRENCY_CODE", .CCURRENCY_CODE, "@CCURRENCY_NAME", .CCURRENCY_NAME, "@CCURRENCY_SYMBOL", .CCURRENCY_SYMBOL,
                         "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.DDATE))
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                _Execute("UPDATE SAM_CURRENCY SET CCURRENCY_NAME = @CCURRENCY_NAME, CCURRENCY_SYMBOL = @CCURRENCY_SYMBOL, " &
                         "CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = @DDATE WHERE CCURRENCY_CODE = @CCURRENCY_CODE",
                         "@CCURRENCY_CODE", .CCURRENCY_CODE, "@CCURRENCY_NAME", .CCURRENCY_NAME, "@CCURRENCY_SYMBOL", .CCURRENCY_SYMBOL,
                         "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.DDATE))
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As SAM00100DTO)
        _Execute("DELETE FROM SAM_CURRENCY WHERE CCURRENCY_CODE = @CCURRENCY_CODE", "@CCURRENCY_CODE", poEntity.CCURRENCY_CODE)
    End Sub

    ''' <summary>
    ''' Saves each uploaded row (a new code is added, an existing one renamed) with the USERID and
    ''' DDATE user parameters. A row without code or name, or whose save fails, is written to
    ''' GST_UPLOAD_ERROR_STATUS under its row number (from 1) and the other rows still go in; the
    ''' progress goes to GST_UPLOAD_PROCESS_STATUS.
    ''' </summary>
    Public Sub R_BatchProcess(poBatchProcessPar As R_BatchProcessPar) Implements R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loRows As List(Of SAM00100ExcelDTO)
        Dim loKey As R_UploadAndProcessKey = poBatchProcessPar.Key
        Dim lcUserId As String
        Dim ldDate As Date
        Dim lnRow As Integer = 0

        Try
            loRows = CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of SAM00100ExcelDTO))
            lcUserId = CStr(poBatchProcessPar.UserParameters.First(Function(x) x.Key = "USERID").Value)
            ldDate = CDate(poBatchProcessPar.UserParameters.First(Function(x) x.Key = "DDATE").Value)

            For Each loRow In loRows
                lnRow += 1
                _Execute("EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISTEP, @CSTATUS, 0",
                         "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID,
                         "@ISTEP", lnRow - 1, "@CSTATUS", "Save " & loRow.CCURRENCY_CODE)
                Try
                    If String.IsNullOrWhiteSpace(loRow.CCURRENCY_CODE) OrElse String.IsNullOrWhiteSpace(loRow.CCURRENCY_NAME) Then
                        Throw New Exception("Currency code and name are required")
                    End If
                    Dim loEntity As New SAM00100DTO With {.CCURRENCY_CODE = loRow.CCURRENCY_CODE.Trim(), .CCURRENCY_NAME = loRow.CCURRENCY_NAME.Trim(),
                                                          .CCURRENCY_SYMBOL = "", .CUSER_ID = lcUserId, .DDATE = ldDate.ToString("yyyy-MM-dd HH:mm:ss")}
                    Dim loOld As SAM00100DTO = R_Display(loEntity)
                    If loOld IsNot Nothing Then loEntity.CCURRENCY_SYMBOL = loOld.CCURRENCY_SYMBOL
                    R_Saving(loEntity, If(loOld Is Nothing, eCRUDMode.AddMode, eCRUDMode.EditMode))
                Catch ex As Exception
                    _Execute("INSERT INTO GST_UPLOAD_ERROR_STATUS (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISEQ_NO, CERROR_MESSAGE) " &
                             "VALUES (@CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISEQ_NO, @CERROR_MESSAGE)",
                             "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID,
                             "@ISEQ_NO", lnRow, "@CERROR_MESSAGE", ex.Message)
                End Try
            Next

            _Execute("EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISTEP, @CSTATUS, 1",
                     "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loKey.USER_ID, "@CKEY_GUID", loKey.KEY_GUID,
                     "@ISTEP", lnRow, "@CSTATUS", "Save Complete")
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The client sends the save time as yyyy-MM-dd HH:mm:ss; an empty one is the server's now.
    ''' </summary>
    Private Shared Function _Date(pcDate As String) As Date
        If String.IsNullOrWhiteSpace(pcDate) Then Return Date.Now
        Return Date.ParseExact(pcDate, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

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
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
