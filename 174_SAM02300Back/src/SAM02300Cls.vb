Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAM02300Common

''' <summary>
''' Business object of the reports generated for a user (SAM_REPORT): the list, one report with its
''' file, and delete. A user sees and deletes only his own reports.
''' </summary>
Public Class SAM02300Cls
    Inherits R_BusinessObject(Of SAM02300DTO)

    ''' <summary>
    ''' {0} takes either an empty string, for the list, or ", A.OREPORT_FILE", so only the
    ''' single-report queries carry the file bytes. The LEFT JOIN keeps a report whose program has
    ''' no SAM_PROGRAM row; its CPROGRAM_NAME then comes back as NULL.
    ''' </summary>
    Private Const C_SELECT As String = "SELECT A.CREPORT_GUID, A.CUSER_ID, A.CPROGRAM_ID, B.CPROGRAM_NAME, A.CREPORT_NAME, A.CREPORT_EXTENSION, A.IREPORT_STATUS, " &
                                       "A.DREPORT_PROCESS_DATE{0} FROM SAM_REPORT A (NOLOCK) LEFT JOIN SAM_PROGRAM B (NOLOCK) ON B.CPROGRAM_ID = A.CPROGRAM_ID "

    ''' <summary>
    ''' Only the given user's reports are returned, newest process date first, and without the file
    ''' column.
    ''' </summary>
    Public Function GetReportList(pcUserId As String) As List(Of SAM02300DTOnon)
        Return _List(String.Format(C_SELECT, "") & "WHERE A.CUSER_ID = @CUSER_ID ORDER BY A.DREPORT_PROCESS_DATE DESC", "@CUSER_ID", pcUserId)
    End Function

    ''' <summary>
    ''' The GUID and the user must both match, so another user's GUID gives an empty list rather
    ''' than that user's file.
    ''' </summary>
    Public Function GetByteFile(pcReportGuid As String, pcUserId As String) As List(Of SAM02300DTOnon)
        Return _List(String.Format(C_SELECT, ", A.OREPORT_FILE") & "WHERE A.CREPORT_GUID = @CREPORT_GUID AND A.CUSER_ID = @CUSER_ID",
                     "@CREPORT_GUID", pcReportGuid, "@CUSER_ID", pcUserId)
    End Function

    ''' <summary>
    ''' Runs the same filtered query as GetByteFile but maps the row into SAM02300DTO.
    ''' FirstOrDefault gives Nothing when the GUID does not belong to this user.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As SAM02300DTO) As SAM02300DTO
        Return R_Utility.R_ConvertTo(Of SAM02300DTO)(_Query(String.Format(C_SELECT, ", A.OREPORT_FILE") & "WHERE A.CREPORT_GUID = @CREPORT_GUID AND A.CUSER_ID = @CUSER_ID",
                                                            "@CREPORT_GUID", poEntity.CREPORT_GUID, "@CUSER_ID", poEntity.CUSER_ID)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Reports are made by the programs that print them; this screen only lists and deletes them.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As SAM02300DTO, poCRUDMode As eCRUDMode)
    End Sub

    ''' <summary>
    ''' The user is part of the WHERE, so a GUID owned by someone else deletes no rows, and this
    ''' code raises no error for it.
    ''' </summary>
    Protected Overrides Sub R_Deleting(poEntity As SAM02300DTO)
        _Execute("DELETE FROM SAM_REPORT WHERE CREPORT_GUID = @CREPORT_GUID AND CUSER_ID = @CUSER_ID",
                 "@CREPORT_GUID", poEntity.CREPORT_GUID, "@CUSER_ID", poEntity.CUSER_ID)
    End Sub

    ''' <summary>
    ''' The process date goes to the screen as yyyyMMdd ("" when the report is not processed yet).
    ''' </summary>
    Private Shared Function _List(pcQuery As String, ParamArray poPar() As Object) As List(Of SAM02300DTOnon)
        ' Both public list methods pass through here, so the file bytes are filled only when the
        ' query selected OREPORT_FILE.
        Dim loTable As DataTable = _Query(pcQuery, poPar)
        ' CStr is used for GUID and user, so those columns must not be NULL. The other text
        ' columns use ToString, which turns DBNull into "". A NULL status becomes 0, and a process
        ' date becomes an eight-digit yyyyMMdd string with no separators.
        Return (From loRow As DataRow In loTable.Rows
                Select New SAM02300DTOnon With {.CREPORT_GUID = CStr(loRow("CREPORT_GUID")), .CUSER_ID = CStr(loRow("CUSER_ID")),
                    .CPROGRAM_ID = loRow("CPROGRAM_ID").ToString(), .CPROGRAM_NAME = loRow("CPROGRAM_NAME").ToString(),
                    .CREPORT_NAME = loRow("CREPORT_NAME").ToString(), .CREPORT_EXTENSION = loRow("CREPORT_EXTENSION").ToString(),
                    .IREPORT_STATUS = If(IsDBNull(loRow("IREPORT_STATUS")), 0, CInt(loRow("IREPORT_STATUS"))),
                    .CREPORT_PROCESS_DATE = If(IsDBNull(loRow("DREPORT_PROCESS_DATE")), "", CDate(loRow("DREPORT_PROCESS_DATE")).ToString("yyyyMMdd")),
                    .OREPORT_FILE = If(loTable.Columns.Contains("OREPORT_FILE") AndAlso Not IsDBNull(loRow("OREPORT_FILE")), CType(loRow("OREPORT_FILE"), Byte()), Nothing)}).ToList()
    End Function

    ''' <summary>
    ''' A new R_Db is made for each call, and the command is built by _Command from the name, value
    ''' pairs.
    ''' </summary>
    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    ''' <summary>
    ''' Same as _Query, but the non-query result is not returned to the caller.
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
        ' The upper bound Length - 2 stops at the last complete pair. An empty array adds no
        ' parameters, and a trailing name without a value is ignored.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            ' A Nothing value becomes DBNull.Value, so {"@A", 5, "@B", Nothing} gives @A = 5 and
            ' @B = NULL.
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
