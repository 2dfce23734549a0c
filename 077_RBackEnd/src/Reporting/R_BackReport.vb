Imports R_Common
Imports System.Transactions
Imports System.Globalization

Namespace Reporting
''' <summary>
''' Queues a report: the caller's R_ICrystalProcess object is serialized and stored with its type
''' name in SAM_REPORT under a fresh GUID, with status 0 and the requested priority.
''' </summary>
Public Class R_BackReport

    ''' <summary>
    ''' The GUID is read and the row inserted on one connection inside a TransactionScope, so a
    ''' failure before Complete leaves no row. The connection is closed in Finally whether or not
    ''' the scope completed.
    ''' </summary>
    Public Sub R_GenerateReport(ByVal poCrystalProcess As R_ICrystalProcess, ByVal poReportParam As R_ReportProcessParameter)
        Dim loEx As New R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim loRtn As Common.DbParameter
        Dim loCmd As Common.DbCommand
        Dim lcSql As String = ""
        Dim lcGuid As String
        Dim lbData As Byte() = Nothing
        Dim lcClassName As String

        loConn = Nothing
        loCmd = Nothing
        loRtn = Nothing
        loDb = New R_Db()
        Try
            Using loScope As New TransactionScope(TransactionScopeOption.Required)
                loConn = loDb.GetConnection

                ' Execute Stored Procedure
                lcSql = "SELECT CONVERT(NVARCHAR(50), NEWID()) AS CGUID"
                ' NEWID is fetched from the server as text so that the same value can be written
                ' into the INSERT.
                lcGuid = loDb.SqlExecObjectQuery(Of String)(lcSql, loConn, False).FirstOrDefault()

                lbData = R_Utility.Serialize(poCrystalProcess)
                lcClassName = poCrystalProcess.GetType().FullName

                loCmd = loDb.GetCommand()

                lcSql = "INSERT INTO SAM_REPORT (CREPORT_GUID, CUSER_ID, CREPORT_NAME, CREPORT_EXTENSION, OCLASS_BYTE, IREPORT_PRIORITY, DREPORT_CREATE_DATE, IREPORT_STATUS, CCOMPANY_ID, CCLASS_NAME) "
                lcSql = lcSql + "VALUES('{0}', N'{1}', N'{2}', '{3}', @Data, {4}, {5}, {6}, '{7}', '{8}')"
                ' Priority is written as its integer enum value, and the current local time goes
                ' in as a CONVERT(DATETIME, ...) expression rather than a parameter. User and
                ' report names become Unicode literals with their quotes doubled.
                lcSql = String.Format(lcSql, lcGuid, Replace(poReportParam.UserID, "'", "''"), Replace(poReportParam.ReportName, "'", "''"), _GetExtension(poReportParam.ReportOutput), CType(poReportParam.ReportPriority, Integer), _GetDate(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")), 0, Replace(poReportParam.CompanyID, "'", "''"), lcClassName)
                loCmd.CommandText = lcSql

                loRtn = loDb.GetParameter()
                With loRtn
                    .ParameterName = "@Data"
                    .DbType = DbType.Binary
                    .Value = IIf(lbData Is Nothing, DBNull.Value, lbData)
                End With
                loCmd.Parameters.Add(loRtn)

                loDb.SqlExecNonQuery(loConn, loCmd, False)

                loScope.Complete()
            End Using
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
    ''' Any output other than Pdf, including Rpt, yields "rpt".
    ''' </summary>
    Private Function _GetExtension(ByVal peReportOutput As R_eReportOutput) As String
        Dim lcRtn As String

        lcRtn = "rpt"
        Select Case peReportOutput
            Case R_eReportOutput.Rpt
                lcRtn = "rpt"
            Case R_eReportOutput.Pdf
                lcRtn = "pdf"
        End Select

        Return lcRtn
    End Function

    ''' <summary>
    ''' Looks up error text through R_Utility using this type, the error id and the culture named by
    ''' R_BackGlobalVar.CULTURE_MENU, then returns its description.
    ''' </summary>
    Private Function _GetError(ByVal pcErrorId As String) As String
        Try
            Return R_Utility.R_GetError(Me.GetType(), pcErrorId, New CultureInfo(R_BackGlobalVar.CULTURE_MENU), "MeldaFen").ErrDescp
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Wraps date text in a SQL CONVERT expression; the caller passes yyyy-MM-dd HH:mm:ss text.
    ''' </summary>
    Private Function _GetDate(ByVal pcDate As String) As String

        Return String.Format("CONVERT(DATETIME, '{0}')", pcDate)

    End Function

End Class

''' <summary>
''' Input to R_GenerateReport: ReportOutput selects the stored extension and ReportPriority is
''' stored as its integer value.
''' </summary>
Public Structure R_ReportProcessParameter
    Public Property CompanyID As String
    Public Property UserID As String
    Public Property ReportName As String
    Public Property ReportOutput As R_eReportOutput
    Public Property ReportPriority As R_eReportPriority
End Structure

''' <summary>
''' The property names match the SAM_REPORT columns that R_GenerateReport writes for the GUID, user,
''' report name, extension, serialized bytes and class name.
''' </summary>
<Serializable>
Public Class R_BackReportDTO
    Public Property CREPORT_GUID() As String
    Public Property CUSER_ID() As String
    Public Property CREPORT_NAME() As String
    Public Property CREPORT_EXTENSION() As String
    Public Property OCLASS_BYTE() As Byte()
    Public Property CCLASS_NAME() As String
End Class

End Namespace
