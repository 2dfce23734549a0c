Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAM02400Common

''' <summary>
''' Business object of the SMTP types (SAM_SMTP_TYPE, keyed by company and type ID): the list
''' streamed to SAM02400's grid, the detail's get, add, edit and delete, and the SMTP id check.
''' </summary>
Public Class SAM02400Cls
    Inherits R_BusinessObject(Of SAM02400DTO)

    ''' <summary>
    ''' Reads only the given company's types, ordered by type ID. The three selected columns are
    ''' exactly the properties of SAM02400DTOnon.
    ''' </summary>
    Public Function GetTypeList(pcCompanyId As String) As List(Of SAM02400DTOnon)
        Return R_Utility.R_ConvertTo(Of SAM02400DTOnon)(_Query("SELECT CSMTP_TYPE_ID, CSMTP_ID, CSMTP_TYPE_DESCRIPTION FROM SAM_SMTP_TYPE (NOLOCK) " &
                                                               "WHERE CCOMPANY_ID = @CCOMPANY_ID ORDER BY CSMTP_TYPE_ID", "@CCOMPANY_ID", pcCompanyId)).ToList()
    End Function

    ''' <summary>
    ''' The SMTP id as GSM_SMTP_CONFIG holds it, or "" when there is none.
    ''' </summary>
    Public Function CheckSMTPId(pcSMTPId As String) As String
        ' The equality test on CSMTP_ID means a returned row's CSMTP_ID is never NULL, so the CStr
        ' below cannot meet DBNull.
        Dim loTable As DataTable = _Query("SELECT CSMTP_ID FROM GSM_SMTP_CONFIG (NOLOCK) WHERE CSMTP_ID = @CSMTP_ID", "@CSMTP_ID", pcSMTPId)
        ' Only the first row is used; with no row the result is "".
        Return If(loTable.Rows.Count = 0, "", CStr(loTable.Rows(0)(0)))
    End Function

    Protected Overrides Function R_Display(poEntity As SAM02400DTO) As SAM02400DTO
        ' SELECT * hands every column of the row to R_ConvertTo. Both parts of the key must match,
        ' so the same type ID under another company is not found. When no row matches, the result
        ' is Nothing.
        Return R_Utility.R_ConvertTo(Of SAM02400DTO)(_Query("SELECT * FROM SAM_SMTP_TYPE (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID AND CSMTP_TYPE_ID = @CSMTP_TYPE_ID",
                                                            "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CSMTP_TYPE_ID", poEntity.CSMTP_TYPE_ID)).FirstOrDefault()
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As SAM02400DTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' The six pairs feed both statements. _Date is evaluated first, so a badly formatted
            ' CDATENOW throws before either write.
            Dim loPar() As Object = {"@CCOMPANY_ID", .CCOMPANY_ID, "@CSMTP_TYPE_ID", .CSMTP_TYPE_ID, "@CSMTP_ID", .CSMTP_ID,
                                     "@CSMTP_TYPE_DESCRIPTION", .CSMTP_TYPE_DESCRIPTION, "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.CDATENOW)}
            ' Modes other than add and edit write nothing.
            If poCRUDMode = eCRUDMode.AddMode Then
                ' The create and update stamps both take @CUSER_ID and @DDATE.
                _Execute("INSERT INTO SAM_SMTP_TYPE (CCOMPANY_ID, CSMTP_TYPE_ID, CSMTP_ID, CSMTP_TYPE_DESCRIPTION, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CCOMPANY_ID, @CSMTP_TYPE_ID, @CSMTP_ID, @CSMTP_TYPE_DESCRIPTION, @CUSER_ID, @DDATE, @CUSER_ID, @DDATE)", loPar)
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                ' Company and type ID stay fixed as the WHERE key; only the SMTP id, the
                ' description and the update stamps change.
                _Execute("UPDATE SAM_SMTP_TYPE SET CSMTP_ID = @CSMTP_ID, CSMTP_TYPE_DESCRIPTION = @CSMTP_TYPE_DESCRIPTION, CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = @DDATE " &
                         "WHERE CCOMPANY_ID = @CCOMPANY_ID AND CSMTP_TYPE_ID = @CSMTP_TYPE_ID", loPar)
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As SAM02400DTO)
        ' Removes the one row matching company and type ID; a pair with no row removes nothing.
        _Execute("DELETE FROM SAM_SMTP_TYPE WHERE CCOMPANY_ID = @CCOMPANY_ID AND CSMTP_TYPE_ID = @CSMTP_TYPE_ID",
                 "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CSMTP_TYPE_ID", poEntity.CSMTP_TYPE_ID)
    End Sub

    ''' <summary>
    ''' The client sends the save time as yyyy-MM-dd HH:mm:ss; an empty one is the server's now.
    ''' </summary>
    Private Shared Function _Date(pcDate As String) As Date
        ' Nothing, "" and whitespace all fall back to the server's local clock.
        If String.IsNullOrWhiteSpace(pcDate) Then Return Date.Now
        ' The pattern needs a two-digit month, day, hour, minute and second in 24-hour time; any
        ' other form throws FormatException.
        Return Date.ParseExact(pcDate, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        ' Creates a fresh R_Db per call; the command carries the parameters that _Command built.
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Private Shared Sub _Execute(pcQuery As String, ParamArray poPar() As Object)
        Dim loDb As New R_Db()
        ' Works like _Query, but runs the statement through SqlExecNonQuery.
        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Sub

    ''' <summary>
    ''' poPar holds name, value pairs; Nothing goes in as NULL.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        ' Steps by two over name, value pairs: 4 elements give i = 0 and 2. With 0 elements the
        ' bound is -2, so no parameters are added. An odd last element is ignored.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            ' The two-argument If replaces only Nothing; empty strings and value types pass
            ' through unchanged.
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
