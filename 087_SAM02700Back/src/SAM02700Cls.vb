Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAM02700Common

''' <summary>
''' Business object of the platform types (SAB_PLATFORM_TYPE, one list keyed by type code): the
''' list streamed to SAM02700's grid and its inline get, add, edit and delete.
''' </summary>
Public Class SAM02700Cls
    Inherits R_BusinessObject(Of SAM02700DTO)

    Private Const C_COLUMNS As String = "CPLATFORM_TYPE, CPLATFORM_TYPE_NAME, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE "

    Public Function GetData() As List(Of SAM02700DTOnon)
        Dim loEx As New R_Exception
        Dim loResult As List(Of SAM02700DTOnon) = Nothing

        Try
            loResult = R_Utility.R_ConvertTo(Of SAM02700DTOnon)(_Query("SELECT " & C_COLUMNS & "FROM SAB_PLATFORM_TYPE (NOLOCK) ORDER BY CPLATFORM_TYPE")).ToList()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    Protected Overrides Function R_Display(poEntity As SAM02700DTO) As SAM02700DTO
        Return R_Utility.R_ConvertTo(Of SAM02700DTO)(_Query("SELECT " & C_COLUMNS & "FROM SAB_PLATFORM_TYPE (NOLOCK) WHERE CPLATFORM_TYPE = @CPLATFORM_TYPE",
                                                            "@CPLATFORM_TYPE", poEntity.CPLATFORM_TYPE)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' The user and time of the save (CUSER_ID, CDATENOW) stamp the row; add stamps both the
    ''' create and the update fields.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As SAM02700DTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            If poCRUDMode = eCRUDMode.AddMode Then
                _Execute("INSERT INTO SAB_PLATFORM_TYPE (CPLATFORM_TYPE, CPLATFORM_TYPE_NAME, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CPLATFORM_TYPE, @CPLATFORM_TYPE_NAME, @CUSER_ID, @DDATE, @CUSER_ID, @DDATE)",
                         "@CPLATFORM_TYPE", .CPLATFORM_TYPE, "@CPLATFORM_TYPE_NAME", .CPLATFORM_TYPE_NAME, "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.CDATENOW))
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                _Execute("UPDATE SAB_PLATFORM_TYPE SET CPLATFORM_TYPE_NAME = @CPLATFORM_TYPE_NAME, CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = @DDATE " &
                         "WHERE CPLATFORM_TYPE = @CPLATFORM_TYPE",
                         "@CPLATFORM_TYPE", .CPLATFORM_TYPE, "@CPLATFORM_TYPE_NAME", .CPLATFORM_TYPE_NAME, "@CUSER_ID", .CUSER_ID, "@DDATE", _Date(.CDATENOW))
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As SAM02700DTO)
        _Execute("DELETE FROM SAB_PLATFORM_TYPE WHERE CPLATFORM_TYPE = @CPLATFORM_TYPE", "@CPLATFORM_TYPE", poEntity.CPLATFORM_TYPE)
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
