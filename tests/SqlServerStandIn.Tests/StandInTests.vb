' Tests of the SQL Server stand-in on MariaDB. Each runs a statement copied from the code (source named
' above it) through DbProviderFactories the way R_Db does: DataContext.ExecuteQuery for SqlExecObjectQuery,
' DataTable.Load of a reader for SqlExecQuery, ExecuteNonQuery for SqlExecNonQuery.
Imports System.Configuration
Imports System.Data.Linq
Imports System.Transactions
Imports MySqlConnector

''' <summary>
''' Builds the scratch database that the tests in this file run against. As an xUnit class fixture
''' it is made once for the test class and shared by every test in it, so rows a test inserts,
''' updates or deletes stay there for the tests that run after it.
''' </summary>
Public Class StandInDb
    Implements IDisposable
    ''' <summary>
    ''' The connection string is read from the StandInTestConnection app setting. The fixture uses
    ''' it to build the database, and StandInTests.Open uses it to connect through the provider
    ''' factory.
    ''' </summary>
    Public Shared ReadOnly ConnectionString As String = ConfigurationManager.AppSettings("StandInTestConnection")

    ' Scratch objects in MariaDB's own SQL, written as db/load.sh's conventions say.
    Private Shared ReadOnly Ddl() As String = {
        "CREATE TABLE GSM_DEPARTMENT (CPROPERTY_ID VARCHAR(20), CDEPT_CODE VARCHAR(20), CDEPT_NAME VARCHAR(100), CPARENT_DEPT VARCHAR(20), IDEPT_LEVEL INT, LACTIVE_FLAG TINYINT(1), LEVERYONE_FLAG TINYINT(1), HLVL INT)",
        "INSERT INTO GSM_DEPARTMENT VALUES ('P1','D0','Head','',0,1,0,0), ('P1','D1','Sales','D0',1,1,0,1), ('P1','D2','Stock','D1',2,0,0,2)",
        "CREATE TABLE GSM_TRANSACTION_DEPARTMENT (CPROPERTY_ID VARCHAR(20), CTRANSACTION_CODE VARCHAR(20), CDEPT_CODE VARCHAR(20))",
        "INSERT INTO GSM_TRANSACTION_DEPARTMENT VALUES ('P1','T1','D1')",
        "CREATE TABLE GSM_TRANSACTION_CODE (CPROPERTY_ID VARCHAR(20), CTRANSACTION_CODE VARCHAR(20), CTRANSACTION_NAME VARCHAR(50), CMODULE_ID VARCHAR(20), LRESTRICT_EMP_BY_DEPT TINYINT(1), CUPDATE_BY VARCHAR(20), DUPDATE_DATE DATETIME)",
        "INSERT INTO GSM_TRANSACTION_CODE (CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME, CMODULE_ID) VALUES ('P1','T1','Sale','M1'), ('P1','T2','Move','M9')",
        "CREATE TABLE SAM_PROGRAM (CMODULE_ID VARCHAR(20), CMODULE_NAME VARCHAR(50))",
        "INSERT INTO SAM_PROGRAM VALUES ('M1','Module One  '), ('M1','Module One again')",
        "CREATE TABLE GSM_TRANSACTION_NUMBER (CPROPERTY_ID VARCHAR(20), CTRANSACTION_CODE VARCHAR(20), CCYEAR CHAR(4), CPERIOD_NO CHAR(2), CDEPT_CODE VARCHAR(20), ILAST_NUMBER INT, CUPDATE_BY VARCHAR(20), DUPDATE_DATE DATETIME)",
        "INSERT INTO GSM_TRANSACTION_NUMBER VALUES ('P1','T1','2024','01','D1',5,'old',NULL)",
        "CREATE TABLE GSM_PERIOD_DT (CPROPERTY_ID VARCHAR(20), CCYEAR CHAR(4), CPERIOD_NO CHAR(2))",
        "INSERT INTO GSM_PERIOD_DT VALUES ('P1','2024','02'), ('P1','2024','01')",
        "CREATE TABLE GST_UPLOAD_ERROR_STATUS (CCOMPANY_ID VARCHAR(20), CUSER_ID VARCHAR(20), CKEY_GUID VARCHAR(40), ISEQ_NO INT, CERROR_MESSAGE VARCHAR(100))",
        "INSERT INTO GST_UPLOAD_ERROR_STATUS VALUES ('C1','U1','G',5,'e5'), ('C1','U1','G',1,'e1'), ('C1','U1','G',4,'e4'), ('C1','U1','G',2,'e2'), ('C1','U1','G',3,'e3')",
        "CREATE TABLE SAT_LOCKING (CCOMPANY_ID VARCHAR(20), CUSER_ID VARCHAR(20), DLOGIN_DATE DATETIME, DLAST_ACTIVITY_DATE DATETIME, CCOMPUTER_ID VARCHAR(50))",
        "CREATE TABLE GST_SPLIT_UPLOAD (CCOMPANY_ID VARCHAR(20), CUSER_ID VARCHAR(20), CKEY_GUID VARCHAR(40), ISEQ_NO INT, ODATA LONGBLOB)",
        "CREATE TABLE R_Connection (CCOMPANY_ID VARCHAR(20), CCONNECTION_STRING VARCHAR(200))",
        "INSERT INTO R_Connection VALUES ('C1','Server=a'), ('C''2','Server=b')",
        "CREATE TABLE SAM_USER_LOCKING (CCOMPANY_ID VARCHAR(20), CUSER_ID VARCHAR(20), CPROGRAM_ID VARCHAR(20), CTABLE_NAME VARCHAR(50), CKEY_VALUE VARCHAR(100))",
        "CREATE TABLE GSM_ACTIVITY_APPROVAL (CCOMPANY_ID VARCHAR(20), CAPPROVAL_CODE VARCHAR(20), CAPV_LOG_GRP VARCHAR(20), IAPPROVAL_OPTION VARCHAR(20), CUPDATE_BY VARCHAR(20), DUPDATE_DATE DATETIME)",
        "INSERT INTO GSM_ACTIVITY_APPROVAL VALUES ('C1','A1','G1','2','u',NULL)",
        "CREATE TABLE GSB_CODE (CCODE_TYPE VARCHAR(40), CCODE VARCHAR(20), CNAME VARCHAR(50))",
        "INSERT INTO GSB_CODE VALUES ('_GS_APVOPTION','2','Any one'), ('_GS_ACTIVITYAPV','A1','Purchase'), ('_GS_ACTIVITYAPV','2','Wrong')",
        "CREATE PROCEDURE RFT_GET_GSB_CODE_INFO (IN pcType VARCHAR(40), IN pcLang VARCHAR(4), IN p1 INT, IN p2 INT) BEGIN " &
            "DROP TEMPORARY TABLE IF EXISTS RFT_GET_GSB_CODE_INFO; " &
            "CREATE TEMPORARY TABLE RFT_GET_GSB_CODE_INFO AS SELECT CCODE, CNAME FROM GSB_CODE WHERE CCODE_TYPE = pcType; END",
        "CREATE FUNCTION RFN_GET_DB_TODAY (pcCompany VARCHAR(20)) RETURNS DATETIME RETURN '2024-01-02 03:04:05'",
        "CREATE PROCEDURE RSP_GET_REFERENCE_NUMBER (IN pcProperty VARCHAR(20), IN pcTrans VARCHAR(20), IN pcDate VARCHAR(8), OUT pcNewId VARCHAR(30)) " &
            "SET pcNewId = CONCAT(pcProperty, '-', pcTrans, '-', pcDate)",
        "CREATE TABLE RDT_TENANT_PROPERTY_LIST (CPROPERTY_ID VARCHAR(20), CTENANT_ID VARCHAR(20), ISEQ INT, CBUILDING_NAME VARCHAR(50), CFLOOR_NAME VARCHAR(50), CUNIT_ID VARCHAR(20), CUNIT_TYPE_NAME VARCHAR(50), CAGGREEMENT_NO VARCHAR(20), CAGGREEMENT_STATUS VARCHAR(20))",
        "CREATE TABLE BPM_TENANT_PROPERTY LIKE RDT_TENANT_PROPERTY_LIST",
        "CREATE PROCEDURE RSP_BP_MAINTAIN_TENANT (p1 VARCHAR(20), p2 VARCHAR(20), p3 VARCHAR(50), p4 VARCHAR(20), p5 VARCHAR(20), p6 VARCHAR(100), p7 VARCHAR(20), p8 VARCHAR(20), p9 VARCHAR(50), p10 VARCHAR(20), pcAction VARCHAR(10), pcList VARCHAR(64)) " &
            "INSERT INTO BPM_TENANT_PROPERTY SELECT * FROM `#RDT_TENANT_PROPERTY_LIST`",
        "CREATE PROCEDURE RSP_BP_GET_EFORM_VALIDITY (pcProperty VARCHAR(20)) SELECT pcProperty AS CPROPERTY_ID, TRUE AS LENABLE_EFORM",
        "CREATE TABLE FILE_LOG (CPATH VARCHAR(255))",
        "CREATE PROCEDURE RSP_CombineAndConvertByteToFile (pcCompany VARCHAR(20), pcUser VARCHAR(20), pcGuid VARCHAR(40), pcPath VARCHAR(255)) INSERT INTO FILE_LOG VALUES (pcPath)",
        "CREATE TABLE SAM_TEMPLATE (CPROGRAM_ID VARCHAR(20))",
        "INSERT INTO SAM_TEMPLATE VALUES ('PG1')",
        "CREATE TABLE SAM_USER_COMPANY_PROGRAM_TEMPLATE (CCOMPANY_ID VARCHAR(20), CUSER_ID VARCHAR(20), CPROGRAM_ID VARCHAR(20), CTEMPLATE_ID VARCHAR(20), LTEMPLATE_BROADCAST TINYINT(1))",
        "INSERT INTO SAM_USER_COMPANY_PROGRAM_TEMPLATE VALUES ('C1','U1','PG1','MINE',0), ('C1','U2','PG1','SHARED',1), ('C1','U3','PG1','PRIVATE',0)",
        "CREATE TABLE GST_UPLOAD_PROCESS_STATUS (CCOMPANY_ID VARCHAR(20), CUSER_ID VARCHAR(20), CKEY_GUID VARCHAR(100), ISTEP INT, CPROCESS_STATUS VARCHAR(255), IFINISH INT)",
        "CREATE PROCEDURE RSP_WriteUploadProcessStatus (pcCompany VARCHAR(20), pcUser VARCHAR(20), pcGuid VARCHAR(100), piStep INT, pcStatus VARCHAR(255), piFinish INT) " &
            "INSERT INTO GST_UPLOAD_PROCESS_STATUS VALUES (pcCompany, pcUser, pcGuid, piStep, pcStatus, IFNULL(piFinish, 0))"}

    ''' <summary>
    ''' Starts every test run from an empty database. It drops the database, creates it again and
    ''' then runs each Ddl entry in order, so a test never sees rows left over from an earlier run.
    ''' </summary>
    Public Sub New()
        ' The database name is taken from the configured connection string before it is blanked
        ' below.
        Dim loBuilder As New MySqlConnectionStringBuilder(ConnectionString)
        Dim lcDatabase As String = loBuilder.Database
        ' With no database named, the connection opens at server level. That lets it drop and
        ' create the database that the configured string points at, even when that database does
        ' not exist yet.
        loBuilder.Database = ""
        Using loConn As New MySqlConnection(loBuilder.ConnectionString)
            loConn.Open()
            ' USE has to come before the Ddl entries, because they name their tables without a
            ' database. Each entry is sent as its own command, so a procedure body such as the one
            ' with BEGIN ... END holds its inner semicolons within one statement.
            For Each lcSql In {"DROP DATABASE IF EXISTS `" & lcDatabase & "`", "CREATE DATABASE `" & lcDatabase & "`", "USE `" & lcDatabase & "`"}.Concat(Ddl)
                Using loCmd As New MySqlCommand(lcSql, loConn)
                    loCmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Nothing is torn down here. The database stays after the tests, and the next construction
    ''' drops it anyway.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>
''' A row shape for Query: ExecuteQuery fills these properties from the result columns of the same
''' names. Here cNodeName receives the alias built in PlusOnStringsAndConvert.
''' </summary>
Public Class DeptNode
    Public Property CPROPERTY_ID As String
    Public Property cDeptCode As String
    Public Property cNodeName As String
End Class

''' <summary>
''' A row shape for CastAsBitAndNestedConcatenation. LSELECTED takes the CAST(... AS BIT) column,
''' and the other two take the strings joined with '+'.
''' </summary>
Public Class DeptSelection
    Public Property CDEPT_CODE As String
    Public Property LSELECTED As Boolean
    Public Property PARENT_DEPT As String
    Public Property CNODE_NAME As String
End Class

''' <summary>
''' A row shape for PlusOnCharacterColumns. Both properties take the same joined year-and-period
''' text.
''' </summary>
Public Class CodeDesc
    Public Property cCode As String
    Public Property cDesc As String
End Class

''' <summary>
''' A row shape for PagingWithTopExpression. The resultNum column the query also returns has no
''' property here.
''' </summary>
Public Class ErrorStatus
    Public Property ISEQ_NO As Integer
    Public Property CERROR_MESSAGE As String
End Class

''' <summary>
''' A row shape for TableValuedFunctionJoinedTwice. Its two name properties come from two different
''' joins of the same function.
''' </summary>
Public Class Approval
    Public Property CAPPROVAL_CODE As String
    Public Property CAPPROVAL_NAME As String
    Public Property CAPPROVAL_OPTION_NAME As String
End Class

''' <summary>
''' A row shape for BareProcedureCall. LENABLE_EFORM must read the procedure's TRUE as a Boolean.
''' </summary>
Public Class EformValidity
    Public Property CPROPERTY_ID As String
    Public Property LENABLE_EFORM As Boolean
End Class

''' <summary>
''' A row shape for UnionAllStaysOneStatement. LTEMPLATE_BROADCAST must read both the text '1' and
''' the TINYINT(1) column as a Boolean.
''' </summary>
Public Class PivotTemplate
    Public Property CUSER_ID As String
    Public Property CTEMPLATE_ID As String
    Public Property LTEMPLATE_BROADCAST As Boolean
End Class

''' <summary>
''' Each test sends a statement written for SQL Server through the registered provider, then checks
''' the rows or counts that come back from the MariaDB scratch database. It relies on the rows that
''' StandInDb inserted.
''' </summary>
Public Class StandInTests
    Implements IClassFixture(Of StandInDb)

    ''' <summary>
    ''' Every connection in this class comes from this factory, found by its invariant name. So do
    ''' the command and parameter in BinaryParameter. As a result, every statement passes through
    ''' the provider being tested, never straight to MySqlConnector.
    ''' </summary>
    Private Shared ReadOnly Factory As DbProviderFactory = DbProviderFactories.GetFactory("SqlServerStandIn")

    ''' <summary>
    ''' Gives a new, already opened connection each time it is called, and the caller disposes it
    ''' with Using. Temporary tables belong to one such connection, which is what the session tests
    ''' rely on.
    ''' </summary>
    Private Shared Function Open() As DbConnection
        Dim loConn As DbConnection = Factory.CreateConnection()
        loConn.ConnectionString = StandInDb.ConnectionString
        loConn.Open()
        Return loConn
    End Function

    ''' <summary>
    ''' LINQ to SQL's ExecuteQuery maps each result column to the property of E with the same name,
    ''' or takes the single column when E is a scalar such as Integer or String. Any {0}-style
    ''' placeholders are sent as parameters made from poArgs. ToList reads every row while the
    ''' connection is still open.
    ''' </summary>
    Private Shared Function Query(Of E)(poConn As DbConnection, pcSql As String, ParamArray poArgs() As Object) As List(Of E)
        Return New DataContext(poConn).ExecuteQuery(Of E)(pcSql, poArgs).ToList()
    End Function

    ''' <summary>
    ''' Reads a whole result into a DataTable, in the same way the code under test reads results for
    ''' SqlExecQuery. Column names then come from the statement's aliases.
    ''' </summary>
    Private Shared Function Table(poConn As DbConnection, pcSql As String) As DataTable
        Dim loTable As New DataTable()
        Using loCmd = poConn.CreateCommand()
            loCmd.CommandText = pcSql
            ' Load consumes the reader to its end, so every row is read before the command is
            ' disposed.
            loTable.Load(loCmd.ExecuteReader(), LoadOption.OverwriteChanges)
        End Using
        Return loTable
    End Function

    ''' <summary>
    ''' Returns the count of rows affected, so tests can check that an UPDATE or DELETE matched
    ''' exactly the rows they expect.
    ''' </summary>
    Private Shared Function Exec(poConn As DbConnection, pcSql As String) As Integer
        Using loCmd = poConn.CreateCommand()
            loCmd.CommandText = pcSql
            Return loCmd.ExecuteNonQuery()
        End Using
    End Function

    ' GSM00500Cls.vb: (NOLOCK) right after the name and after the alias, TOP 1.
    <Fact>
    Public Sub NoLockHintsAndTop()
        ' With parent D0, the join finds D1 (whose parent is D0), and D0 is active, so the query
        ' returns 1. With D9 no row matches, and FirstOrDefault gives 0 for Integer.
        Using loConn = Open()
            For Each lcParent In {"D0", "D9"}
                Dim lcQuery = String.Format("SELECT TOP 1 1 " &
                                        "FROM GSM_DEPARTMENT A(NOLOCK)" &
                                        " INNER JOIN GSM_DEPARTMENT B (NOLOCK)" &
                                        " ON A.CPROPERTY_ID = B.CPROPERTY_ID AND A.CPARENT_DEPT = B.CDEPT_CODE" &
                                        " WHERE A.CPROPERTY_ID = '" + "P1" + "' AND A.CPARENT_DEPT = '" + lcParent + "'  AND B.LACTIVE_FLAG = 1", {})
                Assert.Equal(If(lcParent = "D0", 1, 0), Query(Of Integer)(loConn, lcQuery).FirstOrDefault)
            Next
        End Using
    End Sub

    ' R_ProcessAndUploadBack.vb R_GetErrorProcess: CTE, Top(expression), ROW_NUMBER, WITH (NOLOCK) on the CTE.
    <Fact>
    Public Sub PagingWithTopExpression()
        ' The placeholders are company, user, guid, page number and page size.
        Dim lcQuery = " With SQLPaging As ( Select Top({3} * {4}) ROW_NUMBER() OVER (ORDER BY ISEQ_NO asc) as resultNum, ISEQ_NO, CERROR_MESSAGE From GST_UPLOAD_ERROR_STATUS WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}' AND CKEY_GUID='{2}') "
        lcQuery += "select ISEQ_NO, CERROR_MESSAGE from SQLPaging with (nolock) where resultNum > (({3} - 1) * {4})"
        ' With page 2 and size 2, Top(2 * 2) keeps the rows ranked 1 to 4 by ISEQ_NO. resultNum >
        ' (2 - 1) * 2 then leaves ranks 3 and 4, which are e3 and e4, even though the rows were
        ' inserted out of order.
        lcQuery = String.Format(lcQuery, "C1", "U1", "G", 2, 2)
        Using loConn = Open()
            Assert.Equal({"e3", "e4"}, Query(Of ErrorStatus)(loConn, lcQuery).Select(Function(x) x.CERROR_MESSAGE))
        End Using
    End Sub

    ' GSM01000Cls.vb: "name = expression" columns, ISNULL, TOP 1 in a scalar subquery.
    <Fact>
    Public Sub AssignedColumnNameIsNullAndSubqueryTop()
        ' T1 has module M1, which has two SAM_PROGRAM rows. The test expects the first row
        ' inserted, 'Module One  ', with RTRIM removing its trailing spaces. T2's module M9 has no
        ' row, so ISNULL gives '***Not found***'. ORDER BY puts T1 first.
        Dim lcQuery = String.Format("Select A.CTRANSACTION_CODE as cTransactionCode,A.CTRANSACTION_NAME as cTransactionName,A.CMODULE_ID as cModuleId, " +
                                    "cModuleName = Isnull((Select Top 1 RTRIM(CMODULE_NAME) From SAM_PROGRAM (Nolock) Where CMODULE_ID = A.CMODULE_ID), '***Not found***') " +
                                     "From GSM_TRANSACTION_CODE A (Nolock) " +
                                     "Where A.CPROPERTY_ID = '" + "P1" + "' order by A.CTRANSACTION_CODE,A.CMODULE_ID ASC ")
        Using loConn = Open()
            Dim loTable = Table(loConn, lcQuery)
            Assert.Equal({"Module One", "***Not found***"}, loTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("cModuleName"))))
        End Using
    End Sub

    ' GSM01001Cls.vb: a Boolean written as 'True' into a TINYINT(1) flag.
    <Fact>
    Public Sub BooleanTextIntoFlag()
        Using loConn = Open()
            ' True.ToString writes the text 'True' into the TINYINT(1) column. Only T2 is updated.
            Dim lcQuery = String.Format("UPDATE GSM_TRANSACTION_CODE SET LRESTRICT_EMP_BY_DEPT = '" + True.ToString + "',CUPDATE_BY='" + "U1" + "',DUPDATE_DATE=GETDATE() " +
                          "WHERE CPROPERTY_ID = '" + "P1" + "' AND CTRANSACTION_CODE = '" + "T2" + "' ")
            Assert.Equal(1, Exec(loConn, lcQuery))
            ' T1's flag was never set and stays NULL, so IFNULL turns it into 0 (False). T2 now
            ' reads True. The ORDER BY on the code fixes the order of the pair.
            Assert.Equal({False, True}, Query(Of Boolean)(loConn, "SELECT CAST(IFNULL(LRESTRICT_EMP_BY_DEPT, 0) AS BIT) FROM GSM_TRANSACTION_CODE ORDER BY CTRANSACTION_CODE"))
        End Using
    End Sub

    ' SAM01400Cls.vb: the text parameter 'false' stays text (only a Boolean's 'True'/'False' is a flag).
    <Fact>
    Public Sub LowerCaseBooleanTextStaysText()
        Using loConn = Open()
            ' Only the exact words True or False are meant to become flags. A lowercase 'false'
            ' must come back as the five-character text.
            Assert.Equal({"false"}, Query(Of String)(loConn, String.Format("SELECT '{0}' AS V", "false")))
        End Using
    End Sub

    ' GSM00500Cls.vb: DELETE without FROM.
    <Fact>
    Public Sub DeleteWithoutFrom()
        Using loConn = Open()
            ' The code is stored as X'1; the quote is doubled inside the SQL literal.
            Exec(loConn, "INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE) VALUES ('P9', 'X''1')")
            ' Replace doubles the quote again, as the code under test does, so the literal matches
            ' the stored X'1.
            Dim lcQuery = String.Format("DELETE GSM_DEPARTMENT WHERE CPROPERTY_ID= '{0}' AND CDEPT_CODE='{1}' ", "P9", Replace("X'1", "'", "''"))
            Assert.Equal(1, Exec(loConn, lcQuery))
            ' Running the same DELETE a second time finds nothing left, which shows the first run
            ' removed the one row and not some other.
            Assert.Equal(0, Exec(loConn, lcQuery))
        End Using
    End Sub

    ' BPT00400CLS.vb getReferenceNo: DECLARE, EXEC .. @v OUTPUT, SELECT @v in one batch.
    <Fact>
    Public Sub ExecWithOutputVariable()
        ' The scratch procedure joins its three inputs with hyphens, so the OUTPUT variable has to
        ' come back as P1-110040-20240131 through the final SELECT of the same batch.
        Dim lcQuery = String.Format(" DECLARE @CNEW_ID VARCHAR(30) " &
                                    " EXEC RSP_GET_REFERENCE_NUMBER '{0}', '110040', '{1}', @CNEW_ID OUTPUT " &
                                    " SELECT @CNEW_ID as CREFERENCE_NO ", "P1", "20240131")
        Using loConn = Open()
            Assert.Equal("P1-110040-20240131", Query(Of String)(loConn, lcQuery).FirstOrDefault)
        End Using
    End Sub

    ' TokenManagementCls.vb _GetAPIInfoByClientId: a batch that starts with the procedure name, without EXEC.
    <Fact>
    Public Sub BareProcedureCall()
        ' Trim and Replace turn P'1 into P''1 in the literal. The procedure returns its argument
        ' unchanged, so reading back P'1 shows the escaped quote survived.
        Dim lcQuery = String.Format("RSP_BP_GET_EFORM_VALIDITY '{0}' ", "P'1".Trim().Replace("'", "''"))
        Using loConn = Open()
            Dim loRow = Query(Of EformValidity)(loConn, lcQuery).Single()
            Assert.Equal("P'1", loRow.CPROPERTY_ID)
            Assert.True(loRow.LENABLE_EFORM)
        End Using
    End Sub

    ' R_ProcessAndUploadBack.vb _CombineAndCreateFile: EXEC dbo.p with literals; a backslash stays a backslash.
    <Fact>
    Public Sub ExecWithDboPrefixKeepsBackslashes()
        ' In MariaDB's own SQL a backslash inside a literal starts an escape. The test checks that
        ' the path is stored character for character, including the space.
        Dim lcQuery = "exec dbo.RSP_CombineAndConvertByteToFile '" + "C1" + "','" + "U1" + "','" + "G" + "','" + "C:\Temp\up load.bin" + "' "
        Using loConn = Open()
            Exec(loConn, lcQuery)
            Assert.Equal("C:\Temp\up load.bin", Query(Of String)(loConn, "SELECT CPATH FROM FILE_LOG").Single())
        End Using
    End Sub

    ' GSM01010Cls.vb: DECLARE @v DATETIME = dbo.f(N'..') then UPDATE [dbo].[table] SET [column] = @v.
    <Fact>
    Public Sub DeclareWithValueBracketsAndUnicodeLiteral()
        ' The function always returns 2024-01-02 03:04:05, so DUPDATE_DATE shows whether @DATENOW
        ' carried its value into the UPDATE. 6.ToString makes the new ILAST_NUMBER, replacing the
        ' 5 the fixture inserted.
        Dim lcQuery = String.Format(" DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'" + "C1" + "') " + "UPDATE [dbo].[GSM_TRANSACTION_NUMBER] SET [ILAST_NUMBER] = " + 6.ToString + ",[CUPDATE_BY] = '" + "U1" + "' ,[DUPDATE_DATE] = @DATENOW WHERE CPROPERTY_ID = '" + "P1" + "' AND CTRANSACTION_CODE = '" + "T1" + "' AND CCYEAR = '" + "2024" + "' AND CPERIOD_NO = '" + "01" + "' AND CDEPT_CODE = '" + "D1" + "'")
        Using loConn = Open()
            Assert.Equal(1, Exec(loConn, lcQuery))
            ' The fixture puts only one row in this table, so Rows(0) is the row just updated.
            Dim loRow = Table(loConn, "SELECT ILAST_NUMBER, DUPDATE_DATE FROM GSM_TRANSACTION_NUMBER").Rows(0)
            Assert.Equal(6, CInt(loRow(0)))
            Assert.Equal(New Date(2024, 1, 2, 3, 4, 5), CDate(loRow(1)))
        End Using
    End Sub

    ' BPM00200CLS.vb R_Saving: a table variable of a user table type, filled and passed to the procedure.
    <Fact>
    Public Sub TableVariableOfUserType()
        Dim lcQuery = String.Format(" DECLARE @CTENANT_PROPERTY_LIST AS RDT_TENANT_PROPERTY_LIST " &
                                    " INSERT INTO @CTENANT_PROPERTY_LIST " &
                                    " VALUES ")
        ' Each loop adds one row of the nine columns, in table order: ISEQ comes from lnCount and
        ' the unit is U1, then U2.
        For lnCount = 1 To 2
            lcQuery = lcQuery & String.Format(" ('{0}','{1}'," & lnCount & ",'{2}','{3}','{4}','{5}','{6}','{7}'),", "P1", "T1", "B", "F", "U" & lnCount, "Shop", "A1", "Active")
        Next
        ' Removes the comma left after the last row, then a semicolon closes the INSERT before the
        ' EXEC.
        lcQuery = Left(lcQuery, lcQuery.Length - 1)
        lcQuery = lcQuery & ";"
        lcQuery &= String.Format("EXEC RSP_BP_MAINTAIN_TENANT '{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', '{7}', '{8}', '{9}', 'ADD', @CTENANT_PROPERTY_LIST",
                                 "P1", "T1", "Tenant", "ID", "NPWP", "Street 1", "1", "2", "t@x", "U1")
        Using loConn = Open()
            Exec(loConn, lcQuery)
            ' The scratch procedure copies every row from `#RDT_TENANT_PROPERTY_LIST` into
            ' BPM_TENANT_PROPERTY, so both rows arrive only if the table variable is passed under
            ' that name. ORDER BY ISEQ fixes U1 before U2.
            Assert.Equal({"U1", "U2"}, Query(Of String)(loConn, "SELECT CUNIT_ID FROM BPM_TENANT_PROPERTY ORDER BY ISEQ"))
        End Using
    End Sub

    ' R_Db.vb GetConnection: IF (OBJECT_ID('tempdb..#t') IS NULL) SELECT .. INTO #t; a second call keeps the first values.
    <Fact>
    Public Sub LogTableIsMadeOncePerSession()
        Using loConn = Open()
            ' The same batch runs twice on one connection. The first run creates the table for U1,
            ' and the second run finds it and skips the SELECT ... INTO.
            For Each lcUser In {"U1", "U2"}
                Dim lcQuery = "IF (OBJECT_ID('tempdb..#__LogTable') IS NULL) SELECT CCOMPANY_ID = '{0}', CUSER_ID = '{1}', CPROGRAM_ID = '{2}', CUSER_NAME = '{3}', COMPUTER_ID = '{4}' INTO #__LogTable"
                ' The user name's quote is doubled for the literal, so it is stored back as
                ' O'Neil.
                lcQuery = String.Format(lcQuery, "C1", lcUser, "PG1", "O'Neil".Replace("'", "''"), "PC1")
                Exec(loConn, lcQuery)
            Next
            Dim loTable = Table(loConn, "SELECT * FROM #__LogTable")
            ' One row only, holding U1: the second call did not add or replace a row.
            Assert.Equal(1, loTable.Rows.Count)
            Assert.Equal("U1", loTable.Rows(0)("CUSER_ID"))
            Assert.Equal("O'Neil", loTable.Rows(0)("CUSER_NAME"))
        End Using
        ' A new connection is a new session, so it must not see the previous session's
        ' #__LogTable, and the SELECT must fail.
        Using loConn = Open()
            Assert.Throws(Of MySqlException)(Function() Table(loConn, "SELECT * FROM #__LogTable"))
        End Using
    End Sub

    ' R_ExternalException.vb R_SP_Init_Exception / R_SP_Get_Exception: IF .. BEGIN .. END ELSE BEGIN .. END.
    <Fact>
    Public Sub SpErrorTableIsMadeThenCleared()
        Dim lcQuery = "IF (OBJECT_ID('tempdb..#__SP_ERR_Table') is null) BEGIN "
        ' In VB, each '''' becomes a two-quote SQL literal that holds one quote character. The
        ' CASTs fix the column types, and WHERE 0=1 makes the table empty.
        lcQuery += "select SP_Name=cast('''' as varchar(50)), Err_Code=cast('''' as varchar(20)), Err_Detail=cast('''' as nvarchar(max)) "
        lcQuery += "into #__SP_ERR_Table where 0=1 "
        lcQuery += "end "
        lcQuery += "ELSE begin "
        lcQuery += "delete #__SP_ERR_Table "
        lcQuery += "end "
        ' A 3000-character detail checks that the nvarchar(max) column keeps long text whole.
        Dim lcDetail = New String("x"c, 3000)
        Using loConn = Open()
            ' On the first run the table does not exist yet, so the BEGIN branch creates it.
            Exec(loConn, lcQuery)
            Exec(loConn, "INSERT INTO #__SP_ERR_Table VALUES ('RSP_X', 'E01', '" & lcDetail & "')")
            Dim loResult = Table(loConn, "select * from #__SP_ERR_Table ")
            Assert.Equal(lcDetail, loResult.Rows(0)(2))
            ' The second run finds the table and takes the ELSE branch, so the delete leaves it
            ' empty rather than creating it again.
            Exec(loConn, lcQuery)
            Assert.Equal(0, Table(loConn, "select * from #__SP_ERR_Table ").Rows.Count)
        End Using
    End Sub

    ' GSM00500Cls.vb batch: CREATE TABLE #RAW_DATA is the session's own table; each upload's connection makes it anew.
    <Fact>
    Public Sub CreateTableOfTempName()
        Dim lcQuery = " CREATE TABLE #RAW_DATA ( " & _
                    "    SequenceNo             INT, " & _
                    "    ParentDepartment       VARCHAR(8), " & _
                    "    DepartmentLevel        INT, " & _
                    "    DepartmentCode         VARCHAR(8), " & _
                    "    DepartmentName         NVARCHAR(50), " & _
                    "    IsAvailableForEveryone BIT, " & _
                    "    IsActive               BIT, " & _
                    "    InactiveDate           VARCHAR(8) )"
        ' Each code gets its own connection. If #RAW_DATA outlived its session, the second CREATE
        ' TABLE would fail, or Single would find two rows.
        For Each lcCode In {"D1", "D2"}
            Using loConn = Open()
                Exec(loConn, lcQuery)
                Exec(loConn, "INSERT INTO #RAW_DATA (SequenceNo, DepartmentCode) VALUES (1, '" & lcCode & "')")
                Assert.Equal(lcCode, Table(loConn, "SELECT DepartmentCode FROM #RAW_DATA").Rows.Cast(Of DataRow).Single()(0))
            End Using
        Next
    End Sub

    ' R_TokenContextInspector.vb: getdate() in an INSERT, then "JUMLAH=(count(..))".
    <Fact>
    Public Sub GetDateAndCountAlias()
        Using loConn = Open()
            ' Company C7 is used only by this test, so the count that follows counts just this
            ' insert.
            Dim lcQuery = String.Format("INSERT INTO SAT_LOCKING(CCOMPANY_ID, CUSER_ID, DLOGIN_DATE, DLAST_ACTIVITY_DATE, CCOMPUTER_ID) VALUES('{0}', '{1}', getdate(), getdate(),'{2}')", "C7", "U1", "PC1")
            Assert.Equal(1, Exec(loConn, lcQuery))
            Dim loRtn = Table(loConn, String.Format("Select JUMLAH=(count(CCOMPANY_ID)) from SAT_LOCKING WHERE CCOMPANY_ID='{0}'", "C7"))
            Assert.Equal(1, CInt(loRtn.Rows(0)("JUMLAH")))
            ' SAT_LOCKING holds only this row, so Rows(0) is the login just written.
            Dim ldLogin = CDate(Table(loConn, "SELECT DLOGIN_DATE FROM SAT_LOCKING").Rows(0)(0))
            ' getdate() runs on the database server, so the check allows five minutes of
            ' difference from the test machine's clock.
            Assert.True(Math.Abs((ldLogin - Date.Now).TotalMinutes) < 5)
        End Using
    End Sub

    ' GSM00510Cls.vb: '+' joining literals, CONVERT(varchar, int), RTRIM and a column.
    <Fact>
    Public Sub PlusOnStringsAndConvert()
        ' The join on the parent code leaves out D0, whose parent is empty. D1 gives '[' + '1' +
        ' ']' + ' ' + 'D1' + ' ' + 'Sales' = '[1] D1 Sales'. The vbTab checks that a tab works as
        ' whitespace between items.
        Dim lcQuery = String.Format(" SELECT  A.CPROPERTY_ID as CPROPERTY_ID " + _
                        ",A.CPARENT_DEPT as cParentDept " +
                        " ,C.CDEPT_NAME AS cParentDeptName " + _
                        " ,A.IDEPT_LEVEL as iDeptLevel " + _
                        " ,A.CDEPT_CODE as cDeptCode" + vbTab + _
                        "  ,A.CDEPT_NAME as cDeptName " + _
                        " ,('[' + convert(varchar,A.IDEPT_LEVEL) + ']'+ ' ' +  RTRIM(A.CDEPT_CODE) + ' ' + A.CDEPT_NAME) as cNodeName " + _
                        " FROM GSM_DEPARTMENT A (NOLOCK) " + _
                        " INNER JOIN GSM_DEPARTMENT C (NOLOCK)" + _
                        " ON A.CPARENT_DEPT = C.CDEPT_CODE " + _
                        " WHERE   A.CPROPERTY_ID = '" + "P1" + "' " + _
                        " AND A.LEVERYONE_FLAG = 0")
        Using loConn = Open()
            ' The names are sorted in VB, so the test does not depend on the order in which the
            ' join returns its rows.
            Assert.Equal({"[1] D1 Sales", "[2] D2 Stock"}, Query(Of DeptNode)(loConn, lcQuery).Select(Function(x) x.cNodeName).OrderBy(Function(x) x))
        End Using
    End Sub

    ' GSM01010Cls.vb: '+' between two character columns.
    ' 048 SAM00200Cls R_BatchProcess: CONVERT(DATETIME, '<VB date text>') of Conversions.ToString(Date).
    <Fact>
    Public Sub ConvertDateTimeOfUsDateText()
        Using loConn = Open()
            ' Both texts are read month first. 12/14 is December 14, and 3/4 with 8:41:43 PM is
            ' March 4 at 20:41:43.
            Assert.Equal(New Date(2026, 12, 14, 20, 41, 43), Table(loConn, "SELECT CONVERT(DATETIME, '12/14/2026 20:41:43') AS D").Rows(0)(0))
            Assert.Equal(New Date(2026, 3, 4, 20, 41, 43), Table(loConn, "SELECT CONVERT(DATETIME, '3/4/2026 8:41:43 PM') AS D").Rows(0)(0))
        End Using
    End Sub

    ''' <summary>
    ''' '+' between CHAR(4) and CHAR(2) columns must join the text, giving '2024' + '01' = '202401'
    ''' and not a sum. ORDER BY puts period 01 first, although it was inserted after 02.
    ''' </summary>
    <Fact>
    Public Sub PlusOnCharacterColumns()
        Dim lcQuery = String.Format("select (CCYEAR + CPERIOD_NO) As cCode,(CCYEAR + CPERIOD_NO) As cDesc from GSM_PERIOD_DT WHERE CPROPERTY_ID = '" + "P1" + "' ORDER BY CCYEAR, CPERIOD_NO")
        Using loConn = Open()
            Assert.Equal({"202401", "202402"}, Query(Of CodeDesc)(loConn, lcQuery).Select(Function(x) x.cCode))
        End Using
    End Sub

    ' GSM01001Cls.vb: CAST(CASE .. END AS BIT) read as Boolean, nested '+' in parentheses.
    <Fact>
    Public Sub CastAsBitAndNestedConcatenation()
        ' Rows come in HLVL order: D0, D1, D2. Only D1 has a GSM_TRANSACTION_DEPARTMENT row for
        ' T1. For the others B.CDEPT_CODE is NULL, and NULL WHEN NULL does not match, so the CASE
        ' gives 0.
        Dim lcQuery = String.Format("SELECT  A.CPROPERTY_ID,A.IDEPT_LEVEL,A.CDEPT_CODE,A.CDEPT_NAME,A.CPARENT_DEPT  " + _
                                    " , LSELECTED = CAST((CASE B.CDEPT_CODE WHEN B.CDEPT_CODE THEN 1 ELSE 0 END)AS BIT) " + _
                                    " , PARENT_DEPT = '[' + (LTRIM(RTRIM(C.IDEPT_LEVEL))) + ']' + (LTRIM(RTRIM(A.CPARENT_DEPT)) + ' - ' + LTRIM(RTRIM(C.CDEPT_NAME)))  " + _
                                    "  , CNODE_NAME = '[' + (LTRIM(RTRIM(A.IDEPT_LEVEL))) + '] ' + (LTRIM(RTRIM(A.CDEPT_CODE)) + ' - ' + LTRIM(RTRIM(A.CDEPT_NAME))) " + _
                                    " FROM GSM_DEPARTMENT A (NOLOCK) " + _
                                    " LEFT JOIN GSM_TRANSACTION_DEPARTMENT B (NOLOCK) ON A.CPROPERTY_ID = B.CPROPERTY_ID AND A.CDEPT_CODE = B.CDEPT_CODE AND B.CTRANSACTION_CODE = '" + "T1" + "' " + _
                                    " LEFT JOIN GSM_DEPARTMENT C (NOLOCK) ON A.CPROPERTY_ID = C.CPROPERTY_ID AND  A.CPARENT_DEPT = C.CDEPT_CODE " + _
                                    " WHERE A.CPROPERTY_ID = '" + "P1" + "' " + _
                                    " ORDER BY A.HLVL ASC")
        Using loConn = Open()
            Dim loRows = Query(Of DeptSelection)(loConn, lcQuery)
            Assert.Equal({False, True, False}, loRows.Select(Function(x) x.LSELECTED))
            ' For D1 the parent is D0, whose level is 0 and name is Head. No space is written
            ' after ']' in PARENT_DEPT, so the result is '[0]D0 - Head'. The integer level joined
            ' with '+' must stay text.
            Assert.Equal("[0]D0 - Head", loRows(1).PARENT_DEPT)
            Assert.Equal("[1] D1 - Sales", loRows(1).CNODE_NAME)
        End Using
    End Sub

    ' BPM00500CLS.vb R_Display: one table-valued function joined twice with other arguments.
    <Fact>
    Public Sub TableValuedFunctionJoinedTwice()
        ' Each call of the scratch procedure drops and rebuilds the same temporary table. If both
        ' joins read the last call's rows, option '2' would match the _GS_ACTIVITYAPV row '2' and
        ' give 'Wrong' rather than 'Any one'.
        Dim lcQuery = String.Format("SELECT A.CCOMPANY_ID,A.CAPPROVAL_CODE,C.CNAME AS CAPPROVAL_NAME,A.CAPV_LOG_GRP, CAPV_LOG_GRP," +
                                    "A.IAPPROVAL_OPTION,B.CNAME AS CAPPROVAL_OPTION_NAME,A.CUPDATE_BY,A.DUPDATE_DATE" +
                                    " FROM GSM_ACTIVITY_APPROVAL A (NOLOCK)" +
                                    " INNER JOIN RFT_GET_GSB_CODE_INFO ('_GS_APVOPTION', 'EN', 1, 0) B ON A.IAPPROVAL_OPTION = B.CCODE" +
                                    " INNER JOIN RFT_GET_GSB_CODE_INFO ('_GS_ACTIVITYAPV', 'EN', 1, 0) C ON A.CAPPROVAL_CODE = C.CCODE" +
                                    " WHERE A.CCOMPANY_ID = '" + "C1" + "' AND A.CAPPROVAL_CODE = '" + "A1" + "' ")
        Using loConn = Open()
            ' Single also checks that the two joins did not multiply the row.
            Dim loRow = Query(Of Approval)(loConn, lcQuery).Single()
            Assert.Equal("Purchase", loRow.CAPPROVAL_NAME)
            Assert.Equal("Any one", loRow.CAPPROVAL_OPTION_NAME)
        End Using
    End Sub

    ' R_PivotBack.vb R_LoadPivotTemplateList: "name = value" columns in the first SELECT of a UNION ALL;
    ' the flag given as '1' beside the TINYINT(1) flag column still reads as Boolean.
    <Fact>
    Public Sub UnionAllStaysOneStatement()
        ' The placeholders are company C1, program PG1 and user U1. The first SELECT returns
        ' DEFAULT from SAM_TEMPLATE, with its flag given as the text '1'.
        Dim lcQuery = "SELECT CCOMPANY_ID = '{0}', CUSER_ID = 'SYSTEM', CPROGRAM_ID, CTEMPLATE_ID = 'DEFAULT', LTEMPLATE_BROADCAST = '1' "
        lcQuery += "FROM SAM_TEMPLATE (NOLOCK) "
        lcQuery += "WHERE CPROGRAM_ID = '{1}' "
        lcQuery += "UNION ALL "
        lcQuery += "SELECT CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CTEMPLATE_ID, LTEMPLATE_BROADCAST "
        lcQuery += "FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE (NOLOCK) "
        lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CUSER_ID = '{2}' AND CPROGRAM_ID = '{1}' "
        lcQuery += "UNION ALL "
        lcQuery += "SELECT CCOMPANY_ID, CUSER_ID, CPROGRAM_ID, CTEMPLATE_ID, LTEMPLATE_BROADCAST "
        lcQuery += "FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE (NOLOCK) "
        lcQuery += "WHERE CCOMPANY_ID = '{0}' AND CUSER_ID <> '{2}' AND CPROGRAM_ID = '{1}' AND LTEMPLATE_BROADCAST = '1' "
        ' The second SELECT returns U1's own MINE row (flag 0). The third returns other users'
        ' broadcast rows: U2's SHARED is kept, and U3's PRIVATE is left out because its flag is 0.
        lcQuery = String.Format(lcQuery, "C1", "PG1", "U1")
        Using loConn = Open()
            Dim loRows = Query(Of PivotTemplate)(loConn, lcQuery)
            Assert.Equal({"DEFAULT", "MINE", "SHARED"}, loRows.Select(Function(x) x.CTEMPLATE_ID))
            Assert.Equal({True, False, True}, loRows.Select(Function(x) x.LTEMPLATE_BROADCAST))
        End Using
    End Sub

    ' GSM00510Cls.vb getListUserCopyDepartment: the ORDER BY of a UNION names the first SELECT's column as A.CUSER_ID.
    <Fact>
    Public Sub UnionOrderByQualifiedColumn()
        ' U1 is selected from the first part with lSelected 1, and U2 and U3 from the second part.
        ' The ORDER BY has to treat A.CUSER_ID as the result column cUserId, and DESC gives U3,
        ' U2, U1.
        Dim lcQuery = "SELECT cast(1 as bit) as lSelected, A.CUSER_ID as cUserId FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE A (NOLOCK) WHERE A.CTEMPLATE_ID = 'MINE' " &
                      " UNION SELECT cast(0 as bit) as lSelected, B.CUSER_ID as cUserId FROM SAM_USER_COMPANY_PROGRAM_TEMPLATE B (NOLOCK) " &
                      " WHERE B.CTEMPLATE_ID <> 'MINE' ORDER BY A.CUSER_ID DESC"
        Using loConn = Open()
            Assert.Equal({"U3", "U2", "U1"}, Table(loConn, lcQuery).Rows.Cast(Of DataRow).Select(Function(x) CStr(x("cUserId"))))
        End Using
    End Sub

    ' BPM00500CLS.vb (and GSM01030Cls.vb): EXEC of a procedure with fewer arguments than parameters; the rest are NULL.
    <Fact>
    Public Sub ExecWithMissingTrailingArguments()
        ' Five arguments are given for six parameters, so piFinish arrives as NULL and the
        ' procedure's IFNULL stores 0. The step is quoted as '1', yet it fills an INT parameter.
        Dim lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}'"
        lcQuery = String.Format(lcQuery, "C1", "U1", "G1", 1, "Saving")
        Using loConn = Open()
            Exec(loConn, lcQuery)
            Dim loRow = Table(loConn, "SELECT ISTEP, CPROCESS_STATUS, IFINISH FROM GST_UPLOAD_PROCESS_STATUS").Rows(0)
            ' CStr of each item gives 1, Saving and 0 as text, whatever types the columns come
            ' back as.
            Assert.Equal({"1", "Saving", "0"}, loRow.ItemArray.Select(Function(x) CStr(x)))
        End Using
    End Sub

    ' R_Db.vb GetConnectionStringForCompany: a {0} placeholder that DataContext sends as a parameter.
    <Fact>
    Public Sub DataContextParameter()
        Dim lcQuery = "SELECT CCONNECTION_STRING FROM R_Connection (NOLOCK) "
        ' {0} stays in the text. ExecuteQuery replaces it with a parameter, so C'2 is sent
        ' unescaped and still matches the row stored from 'C''2'.
        lcQuery &= "WHERE CCOMPANY_ID = {0}"
        Using loConn = Open()
            Assert.Equal("Server=b", Query(Of String)(loConn, lcQuery, New Object() {"C'2"}).FirstOrDefault())
        End Using
    End Sub

    ' R_ProcessAndUploadBack.vb R_UploadData: a Binary DbParameter @Data from the factory.
    <Fact>
    Public Sub BinaryParameter()
        Dim lcQuery = "insert into GST_SPLIT_UPLOAD(CCOMPANY_ID,CUSER_ID,CKEY_GUID,ISEQ_NO,ODATA) " +
            "VALUES('{0}','{1}','{2}',{3},@Data)"
        ' ISEQ_NO's placeholder has no quotes, so "1" goes in as a number. The bytes go through
        ' @Data alone.
        lcQuery = String.Format(lcQuery, "C1", "U1", "G1", "1")
        ' The bytes must come back exactly as they were sent.
        Dim lbData As Byte() = {0, 39, 92, 255}
        Using loConn = Open()
            Dim loCmd = Factory.CreateCommand()
            loCmd.CommandText = lcQuery
            Dim loPar = Factory.CreateParameter()
            With loPar
                .ParameterName = "@Data"
                .DbType = DbType.Binary
                .Value = lbData
            End With
            loCmd.Parameters.Add(loPar)
            ' The command comes from the factory without a connection, so it is attached only once
            ' its text and parameter are set.
            loCmd.Connection = loConn
            Assert.Equal(1, loCmd.ExecuteNonQuery())
            Assert.Equal(lbData, CType(Table(loConn, "SELECT ODATA FROM GST_SPLIT_UPLOAD").Rows(0)(0), Byte()))
        End Using
    End Sub

    ' R_LockingBack.vb R_Lock: a TransactionScope over connections made as R_Db.GetConnection makes them.
    <Fact>
    Public Sub TransactionScopeCommitsOnlyWhenComplete()
        ' This is the same session log batch as in LogTableIsMadeOncePerSession. Both connections
        ' run it, as each connection made for the code under test does.
        Dim lcLog = String.Format("IF (OBJECT_ID('tempdb..#__LogTable') IS NULL) SELECT CCOMPANY_ID = '{0}', CUSER_ID = '{1}', CPROGRAM_ID = '{2}', CUSER_NAME = '{3}', COMPUTER_ID = '{4}' INTO #__LogTable", "C1", "U1", "PG1", "N", "PC")
        ' The first pass leaves the scope without Complete, so it must roll back. The table is
        ' therefore still empty when the second pass checks it before inserting.
        For Each llComplete In {False, True}
            Using loTx As New TransactionScope(TransactionScopeOption.Required)
                ' Both connections open inside the scope and so enlist in the same transaction.
                Using loConn = Open(), loOther = Open()
                    Exec(loConn, lcLog)
                    Exec(loOther, lcLog)
                    Dim lcQuery = String.Format("Select * from SAM_USER_LOCKING WHERE CTABLE_NAME='{0}' AND CKEY_VALUE='{1}'", "GSM_DEPARTMENT", "P1|D1")
                    ' Before the insert, no lock row exists for this key.
                    Assert.Equal(0, Table(loOther, lcQuery).Rows.Count)
                    lcQuery = String.Format("insert into SAM_USER_LOCKING(CCOMPANY_ID,CUSER_ID,CPROGRAM_ID,CTABLE_NAME,CKEY_VALUE) VALUES('{0}','{1}','{2}','{3}','{4}')", "C1", "U1", "PG1", "GSM_DEPARTMENT", "P1|D1")
                    Exec(loConn, lcQuery)
                End Using
                ' Complete has to be called after the connections are disposed but while the scope
                ' is still open. Disposing the scope then commits the insert, or rolls it back
                ' when Complete was not called.
                If llComplete Then loTx.Complete()
            End Using
            Using loConn = Open()
                ' A new connection outside the scope sees 0 rows after the rollback and 1 row
                ' after the commit.
                Assert.Equal(If(llComplete, 1, 0), Table(loConn, "SELECT * FROM SAM_USER_LOCKING").Rows.Count)
            End Using
        Next
    End Sub
End Class
