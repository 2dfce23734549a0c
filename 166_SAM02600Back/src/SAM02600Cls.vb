Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAM02600Common

''' <summary>
''' Business object of the platforms (SAB_PLATFORM, keyed by platform ID): the list streamed to
''' SAM02600's grid and the detail's get, add, edit and delete.
''' </summary>
Public Class SAM02600Cls
    Inherits R_BusinessObject(Of SAM02600DTO)

    ''' <summary>
    ''' The trailing space lets "SELECT " &amp; C_COLUMNS &amp; "FROM" join into valid SQL. The
    ''' insert's VALUES list fills these seven columns by position, so it must follow this same
    ''' order.
    ''' </summary>
    Private Const C_COLUMNS As String = "CPLATFORM_ID, CPLATFORM_NAME, CPLATFORM_CUSTOMER_ID, CPLATFORM_APPLICATION_ID, CAPI_URL, CAPI_CLIENT_ID, CAPI_CLIENT_SECRET "

    Public Function GetData() As List(Of SAM02600DTOnon)
        ' Reads every platform with no filter, ordered by ID. (NOLOCK) reads without waiting on
        ' other sessions' locks. Only the seven listed columns are selected, matching the
        ' properties of SAM02600DTOnon, which has no audit fields.
        Return R_Utility.R_ConvertTo(Of SAM02600DTOnon)(_Query("SELECT " & C_COLUMNS & "FROM SAB_PLATFORM (NOLOCK) ORDER BY CPLATFORM_ID")).ToList()
    End Function

    Protected Overrides Function R_Display(poEntity As SAM02600DTO) As SAM02600DTO
        ' Looks up one row by CPLATFORM_ID alone and adds the four audit columns to the list. When
        ' no row matches, FirstOrDefault gives Nothing.
        Return R_Utility.R_ConvertTo(Of SAM02600DTO)(_Query("SELECT " & C_COLUMNS & ", CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE FROM SAB_PLATFORM (NOLOCK) WHERE CPLATFORM_ID = @CPLATFORM_ID",
                                                            "@CPLATFORM_ID", poEntity.CPLATFORM_ID)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' The user and time of the save (CUSER_ID, CDATENOW) stamp the row; add stamps both the
    ''' create and the update fields.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As SAM02600DTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' One parameter array serves both statements, and each of them uses all nine names.
            ' _Date runs here, before the mode test, so a CDATENOW not in the exact format throws
            ' FormatException and nothing is written.
            Dim loPar() As Object = {"@CPLATFORM_ID", .CPLATFORM_ID, "@CPLATFORM_NAME", .CPLATFORM_NAME, "@CPLATFORM_CUSTOMER_ID", .CPLATFORM_CUSTOMER_ID,
                                     "@CPLATFORM_APPLICATION_ID", .CPLATFORM_APPLICATION_ID, "@CAPI_URL", .CAPI_URL, "@CAPI_CLIENT_ID", .CAPI_CLIENT_ID,
                                     "@CAPI_CLIENT_SECRET", .CAPI_CLIENT_SECRET, "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.CDATENOW)}
            ' Only AddMode and EditMode write; any other mode leaves the table unchanged.
            If poCRUDMode = eCRUDMode.AddMode Then
                ' A new row gets the same user and time in both the create and the update columns.
                _Execute("INSERT INTO SAB_PLATFORM (" & C_COLUMNS & ", CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CPLATFORM_ID, @CPLATFORM_NAME, @CPLATFORM_CUSTOMER_ID, @CPLATFORM_APPLICATION_ID, @CAPI_URL, @CAPI_CLIENT_ID, @CAPI_CLIENT_SECRET, @CUSER_ID, @DDATE, @CUSER_ID, @DDATE)", loPar)
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                ' The ID is used only as the WHERE key and the create stamps are not touched, so
                ' an edit keeps who created the row and when. An ID with no row updates nothing.
                _Execute("UPDATE SAB_PLATFORM SET CPLATFORM_NAME = @CPLATFORM_NAME, CPLATFORM_CUSTOMER_ID = @CPLATFORM_CUSTOMER_ID, " &
                         "CPLATFORM_APPLICATION_ID = @CPLATFORM_APPLICATION_ID, CAPI_URL = @CAPI_URL, CAPI_CLIENT_ID = @CAPI_CLIENT_ID, " &
                         "CAPI_CLIENT_SECRET = @CAPI_CLIENT_SECRET, CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = @DDATE WHERE CPLATFORM_ID = @CPLATFORM_ID", loPar)
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As SAM02600DTO)
        ' Deletes by platform ID only; an unknown ID deletes no rows.
        _Execute("DELETE FROM SAB_PLATFORM WHERE CPLATFORM_ID = @CPLATFORM_ID", "@CPLATFORM_ID", poEntity.CPLATFORM_ID)
    End Sub

    ''' <summary>
    ''' The client sends the save time as yyyy-MM-dd HH:mm:ss; an empty one is the server's now.
    ''' </summary>
    Private Shared Function _Date(pcDate As String) As Date
        ' Whitespace counts as empty here, so "  " also yields the server's current local time.
        If String.IsNullOrWhiteSpace(pcDate) Then Return Date.Now
        ' ParseExact demands this exact shape, so a one-digit month, a 12-hour time or a missing
        ' seconds part throws FormatException. InvariantCulture makes the result the same under
        ' any server culture.
        Return Date.ParseExact(pcDate, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        ' Each call builds its own R_Db, connection and command; no state is kept between calls.
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Private Shared Sub _Execute(pcQuery As String, ParamArray poPar() As Object)
        Dim loDb As New R_Db()
        ' Same path as _Query, but for statements that return no rows.
        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Sub

    ''' <summary>
    ''' poPar holds name, value pairs; Nothing goes in as NULL.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        ' The loop walks name, value pairs: {"@A", x, "@B", y} gives i = 0 and 2. With no pairs
        ' the upper bound is -2 and the loop does not run. An odd trailing name has no value and
        ' is skipped.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            ' Only Nothing becomes DBNull; "" stays an empty string, and False or 0 are kept as
            ' they are.
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
