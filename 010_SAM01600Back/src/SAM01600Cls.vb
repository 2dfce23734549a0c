' Copies the database the application is connected to over a target database, then puts the
' target's own company, license and activation rows back. GetDatabaseName and GetServerName list
' candidate targets. CheckCompany is the entry point: it validates the target company and then
' runs CheckLocking, BackupSource, RestoreDatabase and RestoreData in that order on one open
' connection. CheckLocking fills the three snapshot list fields, and RestoreData later reinserts
' them, so the steps share instance state and must run in that order. InstanceMode 1 derives the
' target connection from the application's own connection string, and mode 2 uses a connection
' string supplied by the caller.
Imports R_Common
Imports R_BackEnd
Imports SAM01600Common
Imports SAM01600BackResources
Imports System.Data.SqlClient
Imports System.IO
Imports System.Transactions

Public Class SAM01600Cls

    ''' <summary>
    ''' 5 * 60 gives 300. This is applied as DataContext.CommandTimeout, which is in seconds, on
    ''' every context built here, so each statement run that way may take up to five minutes.
    ''' </summary>
    Private ReadOnly COMMAND_TIMEOUT As Short = 5 * 60

    ''' <summary>
    ''' Snapshot of the target's SAM_COMPANIES rows, taken by CheckLocking before RestoreDatabase
    ''' overwrites the target and written back by RestoreData. Each CheckLocking call replaces the
    ''' whole list, so a reused instance carries only the latest run's rows.
    ''' </summary>
    Private oDataBackup As New System.Collections.Generic.List(Of CompanyDTO)
    ''' <summary>
    ''' Snapshot of the target's GST_ACTIVATION rows, filled and consumed the same way as
    ''' oDataBackup.
    ''' </summary>
    Private oDataBackupActivation As New System.Collections.Generic.List(Of ActivationDTO)
    ''' <summary>
    ''' Snapshot of the target's GST_LICENSE rows, filled and consumed the same way as oDataBackup.
    ''' </summary>
    Private oDataBackupLicense As New System.Collections.Generic.List(Of LicenseDTO)

#Region "Public"

    ''' <summary>
    ''' Lists the user databases a caller can pick as a target. Mode 1 asks the application's own
    ''' server through R_Db. Any other mode opens the caller's connection string. Errors are
    ''' collected in loEx and raised only after the Finally block has closed the connection.
    ''' </summary>
    Public Function GetDatabaseName(poParam As ParameterDTO) As List(Of DatabaseDTOnon)
        Dim lcQuery As String
        Dim loResult As List(Of DatabaseDTOnon)
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()
        Dim loConn As New SqlConnection()
        Dim loContext As System.Data.Linq.DataContext

        Try
            If (poParam.InstanceMode = 1) Then
                'MasterMode 
                'Do Select Query the databasename
                lcQuery = "SELECT name as DatabaseName "
                lcQuery += "FROM Sys.Databases (NOLOCK) "
                lcQuery += "WHERE name not in ('master','model','msdb','tempdb','{0}') "
                ' Fills {0} with the current database name, so in mode 1 the source database is
                ' not offered as its own target. The name is escaped because it sits inside a
                ' quoted literal.
                lcQuery = String.Format(lcQuery, EscapeSqlValue(loDb.GetConnection("").Database)) 'cari databasename menggunakan connection

                'Execute query
                loResult = loDb.SqlExecObjectQuery(Of DatabaseDTOnon)(lcQuery)
            Else
                ' Outside mode 1 a connection string is required. An empty one only records an
                ' error; loResult stays unset, and ThrowExceptionIfErrors raises the error before
                ' anything is returned.
                If String.IsNullOrEmpty(poParam.ConnectionString) Then
                    loEx.Add("", "Connection not found")
                Else
                    loConn.ConnectionString = poParam.ConnectionString
                    loConn.Open()

                    loContext = New System.Data.Linq.DataContext(loConn)
                    loContext.CommandTimeout = COMMAND_TIMEOUT

                    lcQuery = "SELECT name as DatabaseName "
                    lcQuery += "FROM Sys.Databases (NOLOCK) "
                    lcQuery += "WHERE name not in ('master','model','msdb','tempdb') "

                    ' ToList reads all rows while loConn is still open, because the Finally block
                    ' closes it right after.
                    loResult = loContext.ExecuteQuery(Of DatabaseDTOnon)(lcQuery).ToList()

                End If

            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' In mode 1 loConn is never opened, so its state is Closed and this block does
            ' nothing.
            If loConn IsNot Nothing AndAlso loConn.State <> ConnectionState.Closed Then
                loConn.Close()
                loConn.Dispose()
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function


    Public Function GetServerName(poParam As ParameterDTO) As List(Of ServerDTOnon)
        Dim lcQuery As String
        Dim loResult As New List(Of ServerDTOnon)
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()
        Dim loResultFix As New ServerDTOnon

        Dim lcServerName As String
        Dim lodr As Data.DataRow()
        Dim oInstance As Object
        Dim lodt As DataTable

        Try
            If (poParam.InstanceMode = 1) Then
                lcQuery = "SELECT @@servername as ServerName "
                loResult = loDb.SqlExecObjectQuery(Of ServerDTOnon)(lcQuery)
            Else
                ''ServerName
                lcQuery = "SELECT @@servername as ServerName "
                ' The server name always comes from the application's default connection here,
                ' even in mode 2. It is used only as the filter value for the enumerator rows.
                loResultFix = loDb.SqlExecObjectQuery(Of ServerDTOnon)(lcQuery).FirstOrDefault()

                lodt = New DataTable
                ' oInstance is declared as Object, so GetDataSources is resolved late-bound. It
                ' returns a DataTable whose first two columns are ServerName and InstanceName.
                oInstance = System.Data.Sql.SqlDataSourceEnumerator.Instance
                lodt = oInstance.GetDataSources

                ' The filter is a DataTable.Select expression built by concatenation. For example,
                ' @@servername "SRV01" gives the filter ServerName = 'SRV01', and only rows for
                ' that machine are kept.
                lodr = lodt.Select("ServerName = '" & loResultFix.ServerName.Trim + "'")

                For Each loInstance As Data.DataRow In lodr

                    ' Joins machine and instance with a backslash. For a row with "SRV01" and
                    ' "SQL2" the result is "SRV01\SQL2". A default instance has a DBNull instance
                    ' name, whose ToString is "", so that row gives "SRV01\".
                    lcServerName = loInstance(0).ToString.Trim + "\" + loInstance(1).ToString.Trim
                    Dim loServerName As New ServerDTOnon

                    loServerName.ServerName = lcServerName
                    loResult.Add(loServerName)

                Next

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' Entry point for the replication. It opens a connection to the target, checks that the
    ''' company ID exists there and that its name matches, then runs the four steps on that
    ''' connection. Any failure is collected in loEx and raised after the connection is closed.
    ''' </summary>
    Public Sub CheckCompany(poParam As ParameterDTO)

        Dim lcQuery As String
        Dim loConn As New SqlConnection()
        Dim loContext As System.Data.Linq.DataContext
        Dim loEx As New R_Exception()
        Dim loResult As New SAM01600DTO
        Dim loDb As New R_Db()
        Dim loConnAttribute As R_ConnectionAttribute

        Try
            ' Mode 1 keeps every part of the application's connection string and swaps only the
            ' catalog for the chosen target database.
            If (poParam.InstanceMode = 1) Then
                Dim salCon As New List(Of String)
                Dim lcArrCon As String()

                loConnAttribute = loDb.GetConnectionAttribute("")
                ' Splitting on ";" leaves each key=value segment intact. For example, "Data
                ' Source=S;Initial Catalog=SRC;User ID=u" becomes "Data Source=S;Initial
                ' Catalog=TGT;User ID=u". The match is a case-sensitive Contains, so a string that
                ' names its catalog with another key keeps its original catalog.
                lcArrCon = loConnAttribute.ConnectionString.Split(";").ToArray
                For Each lcCon As String In lcArrCon
                    If lcCon.Contains("Initial Catalog") Then
                        'Buat sendiri dengan database yang dipakai saat itu
                        Dim loCatalog As New SqlConnectionStringBuilder()
                        ' A fresh builder with only InitialCatalog set produces just the "Initial
                        ' Catalog=..." segment, which replaces the old one in place.
                        loCatalog.InitialCatalog = poParam.DatabaseName
                        lcCon = loCatalog.ConnectionString
                    End If
                    salCon.Add(lcCon)
                Next

                Dim lcConstr As String = String.Join(";", salCon)
                loConn.ConnectionString = lcConstr
                loConn.Open()
                lcQuery = "SELECT CCOMPANY_ID, CCOMPANY_NAME "
                lcQuery += "FROM SAM_COMPANIES (NOLOCK) "
                lcQuery += "WHERE CCOMPANY_ID = '{0}' "
                lcQuery = String.Format(lcQuery, EscapeSqlValue(poParam.CompanyID))

                loContext = New System.Data.Linq.DataContext(loConn)
                loContext.CommandTimeout = COMMAND_TIMEOUT

                ' FirstOrDefault gives Nothing when the company ID is absent, which raises PS006.
                ' The name check that follows ignores case under the current culture and raises
                ' PS009 on a mismatch. Both checks must pass before any backup or restore runs.
                loResult = loContext.ExecuteQuery(Of SAM01600DTO)(lcQuery).FirstOrDefault()

                If loResult Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006", Nothing, "").ErrDescp)
                End If

                If String.Compare(loResult.CCOMPANY_NAME, poParam.CompanyName, StringComparison.CurrentCultureIgnoreCase) <> 0 Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009", Nothing, "").ErrDescp)
                End If

                ' The rebuilt target connection string is written back into poParam.
                poParam.ConnectionString = lcConstr

                ' CheckLocking must snapshot the target before RestoreDatabase overwrites it.
                ' BackupSource must write both .bak files before RestoreDatabase reads
                ' ReplicateFrom and before RestoreData may fall back to ReplicateTo. Each step
                ' raises its own errors, so a failure stops the steps after it.
                CheckLocking(poParam, loConn)
                BackupSource(poParam, loConn)
                RestoreDatabase(poParam, loConn)
                RestoreData(poParam, loConn)

            ElseIf (poParam.InstanceMode = 2) Then

                ' Mode 2 cannot build a connection from the default one, so a missing connection
                ' string raises PS005 before anything is opened.
                If String.IsNullOrEmpty(poParam.ConnectionString) Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                End If

                loConn.ConnectionString = poParam.ConnectionString
                loConn.Open()

                lcQuery = "SELECT CCOMPANY_ID, CCOMPANY_NAME "
                lcQuery += "FROM SAM_COMPANIES (NOLOCK) "
                lcQuery += "WHERE CCOMPANY_ID = '{0}' "
                lcQuery = String.Format(lcQuery, EscapeSqlValue(poParam.CompanyID))

                loContext = New System.Data.Linq.DataContext(loConn)
                loContext.CommandTimeout = COMMAND_TIMEOUT

                loResult = loContext.ExecuteQuery(Of SAM01600DTO)(lcQuery).FirstOrDefault()

                If loResult Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006", Nothing, "").ErrDescp)
                End If

                If String.Compare(loResult.CCOMPANY_NAME, poParam.CompanyName, StringComparison.CurrentCultureIgnoreCase) <> 0 Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009", Nothing, "").ErrDescp)
                End If

                If loConn IsNot Nothing Then
                    CheckLocking(poParam, loConn)
                    BackupSource(poParam, loConn)
                    RestoreDatabase(poParam, loConn)
                    RestoreData(poParam, loConn)
                End If

            Else
                ' Any InstanceMode other than 1 or 2 is rejected with PS006.
                Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006", Nothing, "").ErrDescp)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The connection is closed whether or not a step failed. Because the steps share
            ' loConn, it stays open across all four.
            If loConn IsNot Nothing AndAlso loConn.State <> ConnectionState.Closed Then
                loConn.Close()
                loConn.Dispose()
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Refuses to go on while SAT_LOCKING holds a row for the company (PS007). It then snapshots
    ''' SAM_COMPANIES, GST_LICENSE and GST_ACTIVATION from whatever database the connection points
    ''' at, which in CheckCompany is the target. Without a connection it reads through R_Db's
    ''' default connection.
    ''' </summary>
    Private Sub CheckLocking(poParam As ParameterDTO, Optional poConnection As SqlConnection = Nothing)
        Dim lcQuery As String
        Dim loContext As System.Data.Linq.DataContext
        Dim loResult As New SAM01600DTO
        Dim loEx As New R_Exception()
        Dim loDb As New R_Db()

        Try
            lcQuery = "SELECT CCOMPANY_ID "
            lcQuery += "FROM SAT_LOCKING (NOLOCK) "
            lcQuery += "WHERE CCOMPANY_ID = '{0}' "
            lcQuery = String.Format(lcQuery, EscapeSqlValue(poParam.CompanyID))

            If poConnection IsNot Nothing Then
                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                loResult = loContext.ExecuteQuery(Of SAM01600DTO)(lcQuery).FirstOrDefault()
            Else
                loResult = loDb.SqlExecObjectQuery(Of SAM01600DTO)(lcQuery).FirstOrDefault()
            End If

            ' Any matching lock row is enough to stop. Only the first row is fetched.
            If loResult IsNot Nothing Then
                Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS007", Nothing, "").ErrDescp)
            End If

            ' The whole table is captured, not just the requested company, because RestoreData
            ' empties each table completely before reinserting.
            lcQuery = "SELECT * "
            lcQuery += "FROM SAM_COMPANIES (NOLOCK) "
            lcQuery = String.Format(lcQuery)

            If poConnection IsNot Nothing Then
                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                ' The list field is replaced, not appended to, so rows from an earlier run are
                ' discarded.
                oDataBackup = loContext.ExecuteQuery(Of CompanyDTO)(lcQuery).ToList()
            Else
                oDataBackup = loDb.SqlExecObjectQuery(Of CompanyDTO)(lcQuery)
            End If

            lcQuery = "SELECT * "
            lcQuery += "FROM GST_LICENSE (NOLOCK) "
            lcQuery = String.Format(lcQuery)

            If poConnection IsNot Nothing Then
                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                oDataBackupLicense = loContext.ExecuteQuery(Of LicenseDTO)(lcQuery).ToList()
            Else
                oDataBackupLicense = loDb.SqlExecObjectQuery(Of LicenseDTO)(lcQuery)
            End If

            lcQuery = "SELECT * "
            lcQuery += "FROM GST_ACTIVATION (NOLOCK) "
            lcQuery = String.Format(lcQuery)

            If poConnection IsNot Nothing Then
                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                oDataBackupActivation = loContext.ExecuteQuery(Of ActivationDTO)(lcQuery).ToList()
            Else
                oDataBackupActivation = loDb.SqlExecObjectQuery(Of ActivationDTO)(lcQuery)
            End If


        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Writes two full backups. The first is the target, to "&lt;target data
    ''' folder&gt;\&lt;target&gt;ReplicateTo.bak", which RestoreData restores if copying back the
    ''' snapshot fails. The second is the application's current database, to "&lt;its data
    ''' folder&gt;\&lt;current&gt;ReplicateFrom.bak", which RestoreDatabase restores over the
    ''' target. WITH FORMAT starts new media, so each run overwrites the previous file.
    ''' </summary>
    Private Sub BackupSource(poParam As ParameterDTO, Optional poConnection As SqlConnection = Nothing)
        Dim lcQuery As String
        Dim lcDatabaseName As String
        Dim lcBackupFileName As String
        Dim lcDatabaseDescription As String
        Dim lcMediaName As String
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()
        Dim loResult As DatabaseDTOnon
        Dim loDatabaseParam As DatabaseDTOnon
        Dim loContext As System.Data.Linq.DataContext

        Try
            ' Looks up the target's data file path through the passed connection. No result raises
            ' PS008. Path.GetDirectoryName only splits the string; the path belongs to the SQL
            ' Server host, which is where BACKUP writes.
            loResult = GetPyhsicalPath(poParam, poConnection)

            If loResult Is Nothing Then
                Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008", Nothing, "").ErrDescp)
            End If

            lcQuery = "BACKUP DATABASE {0} "
            lcQuery += "TO DISK = '{1}' WITH FORMAT, "
            lcQuery += "MEDIANAME = '{2}', NAME = '{3}' "
            ' Example: DataPhysicalName "D:\Data\TGT.mdf" with DatabaseName "TGT" gives the disk
            ' "D:\Data\TGTReplicateTo.bak", MEDIANAME "TGTBackup" and NAME "Full backup TGT".
            lcQuery = String.Format(lcQuery,
                                    QuoteSqlName(poParam.DatabaseName),
                                    EscapeSqlValue(Path.GetDirectoryName(loResult.DataPhysicalName) + "\" + poParam.DatabaseName + "ReplicateTo" + ".bak"),
                                    EscapeSqlValue(poParam.DatabaseName + "Backup"),
                                    EscapeSqlValue("Full backup " + poParam.DatabaseName))
            If poConnection Is Nothing Then
                loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
            Else
                If poConnection Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                End If


                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                loContext.ExecuteCommand(lcQuery)
            End If

            ' The source is always the database of the R_Db default connection. GetPyhsicalPath is
            ' called without a connection, so it also goes through R_Db.
            lcDatabaseName = loDb.GetConnection("").Database
            loDatabaseParam = Me.GetPyhsicalPath(New ParameterDTO With {
                                                          .DatabaseName = lcDatabaseName
                                                         })

            If loDatabaseParam Is Nothing Then
                Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008", Nothing, "").ErrDescp)
            End If

            lcBackupFileName = Path.GetDirectoryName(loDatabaseParam.DataPhysicalName) + "\" + lcDatabaseName + "ReplicateFrom" + ".bak"
            lcMediaName = lcDatabaseName + "Backup"
            lcDatabaseDescription = "Full backup " + lcDatabaseName

            lcQuery = "BACKUP DATABASE {0} "
            lcQuery += "TO DISK = '{1}' WITH FORMAT, "
            lcQuery += "MEDIANAME = '{2}', NAME = '{3}' "
            lcQuery = String.Format(lcQuery,
                                    QuoteSqlName(lcDatabaseName),
                                    EscapeSqlValue(lcBackupFileName),
                                    EscapeSqlValue(lcMediaName),
                                    EscapeSqlValue(lcDatabaseDescription))
            ' This backup always runs through R_Db, where the source database lives, whatever
            ' connection was passed in.
            loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reads the logical file names stored in ReplicateFrom.bak, switches the target to
    ''' single-user, restores the backup over the target with its files moved into the target's data
    ''' folder, and always ends by setting MULTI_USER again.
    ''' </summary>
    Private Sub RestoreDatabase(poParam As ParameterDTO, Optional poConnection As SqlConnection = Nothing)
        Dim lcQuery As String
        Dim loContext As System.Data.Linq.DataContext
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()
        Dim loLogicalName As New LogicalDTO
        Dim loResult As DatabaseDTOnon
        Dim llResult As DatabaseDTOnon

        Try
            ' Takes the current database's data folder again, because BackupSource wrote
            ' ReplicateFrom.bak beside that database's data file.
            loResult = Me.GetPyhsicalPath(New ParameterDTO With {
                                                            .DatabaseName = loDb.GetConnection("").Database
                                                         })
            If loResult Is Nothing Then
                Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008", Nothing, "").ErrDescp)
            End If

            ' The table variable's columns must match the result set that RESTORE FILELISTONLY
            ' returns on the server, or INSERT ... EXEC fails. Starting with USE master also keeps
            ' this session out of the target.
            lcQuery = "USE master "
            lcQuery += "DECLARE @FileList TABLE ( "
            lcQuery += "LogicalName nvarchar(128) NOT NULL, "
            lcQuery += "PhysicalName nvarchar(260) NOT NULL, "
            lcQuery += "Type char(1) NOT NULL, "
            lcQuery += "FileGroupName nvarchar(120) NULL, "
            lcQuery += "Size numeric(20, 0) NOT NULL, "
            lcQuery += "MaxSize numeric(20, 0) NOT NULL, "
            lcQuery += "FileID bigint NULL, "
            lcQuery += "CreateLSN numeric(25,0) NULL, "
            lcQuery += "DropLSN numeric(25,0) NULL, "
            lcQuery += "UniqueID uniqueidentifier NULL, "
            lcQuery += "ReadOnlyLSN numeric(25,0) NULL , "
            lcQuery += "ReadWriteLSN numeric(25,0) NULL, "
            lcQuery += "BackupSizeInBytes bigint NULL, "
            lcQuery += "SourceBlockSize int NULL, "
            lcQuery += "FileGroupID int NULL, "
            lcQuery += "LogGroupGUID uniqueidentifier NULL, "
            lcQuery += "DifferentialBaseLSN numeric(25,0) NULL, "
            lcQuery += "DifferentialBaseGUID uniqueidentifier NULL, "
            lcQuery += "IsReadOnly bit NULL, "
            lcQuery += "IsPresent bit NULL, "
            lcQuery += "TDEThumbprint varbinary(32) NULL) "

            ' The path is escaped twice. For example, D:\O'D\X.bak becomes O''''D inside this
            ' literal, EXEC sees O''D, and RESTORE reads O'D.
            lcQuery += "INSERT INTO @FileList EXEC ('RESTORE FILELISTONLY FROM DISK = ''{0}''') "
            lcQuery += "DECLARE @logical_data nvarchar(max), @logical_log nvarchar(max), @logical_fs nvarchar(max) "

            ' Takes the data file with FileID 1, the log with FileID 2, and a FILESTREAM container
            ' (type S) if there is one. When there is no FILESTREAM file, @logical_fs stays NULL.
            lcQuery += "SET @logical_data = (SELECT LogicalName FROM @FileList WHERE Type = 'D' AND FileID = 1) "
            lcQuery += "SET @logical_log = (SELECT LogicalName FROM @FileList WHERE Type = 'L' AND FileID = 2) "
            lcQuery += "SET @logical_fs = (SELECT LogicalName FROM @FileList WHERE Type = 'S') "
            lcQuery += "SELECT @logical_data as LogicalData, @logical_log as LogicalLog, @logical_fs as Logical_fs "

            'the path sits inside a quoted string that EXEC runs again
            lcQuery = String.Format(lcQuery,
                                    EscapeSqlValue(EscapeSqlValue(Path.GetDirectoryName(loResult.DataPhysicalName) + "\" + loDb.GetConnection("").Database + "ReplicateFrom" + ".bak")))

            If poConnection Is Nothing Then
                loLogicalName = loDb.SqlExecObjectQuery(Of LogicalDTO)(lcQuery).FirstOrDefault()
            Else
                If poConnection Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                End If

                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                loLogicalName = loContext.ExecuteQuery(Of LogicalDTO)(lcQuery).FirstOrDefault()
            End If


            ' The file names are needed for the MOVE clauses, so the target is locked and restored
            ' only when the query returned a row.
            If loLogicalName IsNot Nothing Then
                lcQuery = "USE master "
                lcQuery += "ALTER DATABASE {0} "
                ' ROLLBACK IMMEDIATE ends other sessions on the target and rolls back their open
                ' work, so that RESTORE ... REPLACE can take the database. USE master changes this
                ' session's database on the shared connection, which is why later statements name
                ' their database again.
                lcQuery += "SET SINGLE_USER WITH ROLLBACK IMMEDIATE "
                lcQuery = String.Format(lcQuery,
                                        QuoteSqlName(poParam.DatabaseName))

                If poConnection Is Nothing Then
                    loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                Else
                    If poConnection Is Nothing Then
                        Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                    End If

                    loContext = New System.Data.Linq.DataContext(poConnection)
                    loContext.CommandTimeout = COMMAND_TIMEOUT
                    loContext.ExecuteCommand(lcQuery)
                End If

                ' GetPyhsicalPath issues USE on the target, which leaves this session inside it.
                ' The RESTORE below starts with USE master again, because a session cannot restore
                ' the database it is using.
                llResult = GetPyhsicalPath(poParam, poConnection)

                If llResult Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008", Nothing, "").ErrDescp)
                End If

                ' Example: target data file "D:\Data\TGT.mdf" moves the data file to
                ' "D:\Data\TGT.mdf", the log to "D:\Data\TGT_log.ldf" and FILESTREAM to
                ' "D:\Data\TGT_fs". All three go under the data file's folder, even if the
                ' target's log lived elsewhere.
                lcQuery = "USE master "
                lcQuery += "RESTORE DATABASE {1} "
                lcQuery += "FROM DISK = '{0}' WITH REPLACE, "
                lcQuery += "MOVE '{2}' TO '{3}', "
                lcQuery += "MOVE '{4}' TO '{5}' "

                ' Placeholders {6} and {7} appear only when the backup has a FILESTREAM file.
                ' String.Format ignores surplus arguments, so all eight values are always passed.
                If Not String.IsNullOrWhiteSpace(loLogicalName.Logical_fs) Then
                    lcQuery += ",MOVE '{6}' TO '{7}'"
                End If

                lcQuery = String.Format(lcQuery,
                                        EscapeSqlValue(Path.GetDirectoryName(loResult.DataPhysicalName) + "\" + loDb.GetConnection("").Database + "ReplicateFrom" + ".bak"),
                                        QuoteSqlName(poParam.DatabaseName),
                                        EscapeSqlValue(loLogicalName.LogicalData),
                                        EscapeSqlValue(Path.GetDirectoryName(llResult.DataPhysicalName) + "\" + poParam.DatabaseName + ".mdf"),
                                        EscapeSqlValue(loLogicalName.LogicalLog),
                                        EscapeSqlValue(Path.GetDirectoryName(llResult.DataPhysicalName) + "\" + poParam.DatabaseName + "_log.ldf"),
                                        EscapeSqlValue(loLogicalName.Logical_fs), EscapeSqlValue(Path.GetDirectoryName(llResult.DataPhysicalName) + "\" + poParam.DatabaseName + "_fs"))

                If poConnection Is Nothing Then
                    loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                Else
                    If poConnection Is Nothing Then
                        Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                    End If

                    loContext = New System.Data.Linq.DataContext(poConnection)
                    loContext.CommandTimeout = COMMAND_TIMEOUT
                    loContext.ExecuteCommand(lcQuery)
                End If
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs on success and on failure, so the target is not left in single-user mode. An
            ' error raised here is not added to loEx and leaves the method directly.
            lcQuery = "USE master "
            lcQuery += "ALTER DATABASE {0} "
            lcQuery += "SET MULTI_USER "
            lcQuery = String.Format(lcQuery,
                                    QuoteSqlName(poParam.DatabaseName))

            If poConnection Is Nothing Then
                loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
            Else
                If poConnection Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                End If

                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                loContext.ExecuteCommand(lcQuery)
            End If

        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Empties SAM_COMPANIES, GST_LICENSE and GST_ACTIVATION in the just-restored target, reinserts
    ''' the snapshots CheckLocking took, and clears SAT_LOCKING, all inside one TransactionScope. On
    ''' any error it restores the target from ReplicateTo.bak, which holds the target as it was
    ''' before RestoreDatabase.
    ''' </summary>
    Private Sub RestoreData(poParam As ParameterDTO, Optional poConnection As SqlConnection = Nothing)
        Dim lcQuery As String
        Dim lcLicense As String
        Dim lcActivation As String
        Dim loContext As System.Data.Linq.DataContext
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception()

        Try
            ' Calling Complete before the Using block ends is what lets the scope commit. Leaving
            ' the block through an exception disposes the scope without Complete.
            Using loScope As New TransactionScope(TransactionScopeOption.Required)
                lcQuery = "USE {0} "
                lcQuery += "DELETE FROM SAM_COMPANIES "
                lcQuery = String.Format(lcQuery,
                                        QuoteSqlName(poParam.DatabaseName))

                lcLicense = "USE {0} "
                lcLicense += "DELETE FROM GST_LICENSE "
                lcLicense = String.Format(lcLicense,
                                        QuoteSqlName(poParam.DatabaseName))

                lcActivation = "USE {0} "
                lcActivation += "DELETE FROM GST_ACTIVATION "
                lcActivation = String.Format(lcActivation,
                                        QuoteSqlName(poParam.DatabaseName))

                ' Unlike the other steps, this one chooses by InstanceMode. Mode 1 sends each
                ' statement through R_Db's default connection, and each statement reaches the
                ' target through its own USE, even though a connection was passed in.
                If poParam.InstanceMode = 1 Then
                    loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                    loDb.SqlExecNonQuery(lcLicense, Nothing, True, 0)
                    loDb.SqlExecNonQuery(lcActivation, Nothing, True, 0)
                Else

                    If poConnection Is Nothing Then
                        Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                    End If

                    loContext = New System.Data.Linq.DataContext(poConnection)
                    loContext.CommandTimeout = COMMAND_TIMEOUT
                    loContext.ExecuteCommand(lcQuery)
                    loContext.ExecuteCommand(lcLicense)
                    loContext.ExecuteCommand(lcActivation)
                End If

                ' One INSERT per snapshot row. Placeholder {23} is the bracketed target name for
                ' USE, and the text values go into quoted literals after escaping. A Nothing value
                ' escapes to Nothing, which String.Format renders as empty, so the column receives
                ' '' rather than NULL.
                For Each loData As CompanyDTO In oDataBackup
                    lcQuery = "USE {23} "
                    lcQuery += "INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID, CADDRESS, CCITY, CCOUNTRY, CPHONE_1, CPHONE_2, CZIP_CODE, CFAX_NO, CWEB_SITE, "
                    lcQuery += "CLOB_CODE, CTAX_NAME, CLOCAL_CURRENCY, CBASE_CURRENCY, CREPORT_CULTURE, CNUMBER_FORMAT, CDATE_LONG_FORMAT , "
                    lcQuery += "CDATE_SHORT_FORMAT, CTIME_LONG_FORMAT, CTIME_SHORT_FORMAT) "
                    lcQuery += "VALUES('{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', '{7}', "
                    lcQuery += "'{8}', '{9}', '{10}', '{11}', '{12}', "
                    lcQuery += "'{15}', '{16}', '{17}', '{18}', '{19}', '{20}', '{21}', "
                    lcQuery += "'{22}' )"
                    lcQuery = String.Format(lcQuery,
                                        EscapeSqlValue(loData.CCOMPANY_ID), EscapeSqlValue(loData.CCOMPANY_NAME), EscapeSqlValue(loData.CSMTP_ID), EscapeSqlValue(loData.CADDRESS), EscapeSqlValue(loData.CCITY), EscapeSqlValue(loData.CCOUNTRY), EscapeSqlValue(loData.CPHONE_1), EscapeSqlValue(loData.CPHONE_2),
                                            EscapeSqlValue(loData.CZIP_CODE), EscapeSqlValue(loData.CFAX_NO), EscapeSqlValue(loData.CWEB_SITE), EscapeSqlValue(loData.CLOB_CODE), EscapeSqlValue(loData.CTAX_NAME), loData.CCOMPANY_STATUS, loData.INO_USERS,
                                            EscapeSqlValue(loData.CLOCAL_CURRENCY), EscapeSqlValue(loData.CBASE_CURRENCY), EscapeSqlValue(loData.CREPORT_CULTURE), EscapeSqlValue(loData.CNUMBER_FORMAT), EscapeSqlValue(loData.CDATE_LONG_FORMAT), EscapeSqlValue(loData.CDATE_SHORT_FORMAT), EscapeSqlValue(loData.CTIME_LONG_FORMAT), EscapeSqlValue(loData.CTIME_SHORT_FORMAT),
                                            QuoteSqlName(poParam.DatabaseName))

                    If poParam.InstanceMode = 1 Then
                        loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                    Else
                        If poConnection Is Nothing Then
                            Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                        End If

                        loContext = New System.Data.Linq.DataContext(poConnection)
                        loContext.CommandTimeout = COMMAND_TIMEOUT
                        loContext.ExecuteCommand(lcQuery)
                    End If
                Next

                ' The license rows go back as they were snapshotted. NLICENSEE and NTIMEOUT are
                ' placed unquoted as numbers, while the text columns are escaped and quoted.
                For Each loData As LicenseDTO In oDataBackupLicense
                    lcQuery = "USE {0} "
                    lcQuery += "INSERT INTO GST_LICENSE (CCOMPANY_ID, CSERVER_UID, CLICENSE_CODE, CLICENSE_MODE, NLICENSEE, NTIMEOUT) "
                    lcQuery += "VALUES ('{1}', '{2}', '{3}', '{4}', {5}, {6}) "
                    lcQuery = String.Format(lcQuery,
                                        QuoteSqlName(poParam.DatabaseName), EscapeSqlValue(loData.CCOMPANY_ID), EscapeSqlValue(loData.CSERVER_UID), EscapeSqlValue(loData.CLICENSE_CODE),
                                            EscapeSqlValue(loData.CLICENSE_MODE), loData.NLICENSEE, loData.NTIMEOUT)


                    If poParam.InstanceMode = 1 Then
                        loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                    Else
                        If poConnection Is Nothing Then
                            Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                        End If

                        loContext = New System.Data.Linq.DataContext(poConnection)
                        loContext.CommandTimeout = COMMAND_TIMEOUT
                        loContext.ExecuteCommand(lcQuery)
                    End If
                Next


                ' The date columns are inserted as quoted text exactly as the snapshot holds them.
                ' The grace and warning day counts go in unquoted.
                For Each loData As ActivationDTO In oDataBackupActivation
                    lcQuery = "USE {0} "
                    lcQuery += "INSERT INTO GST_ACTIVATION (CCOMPANY_ID, CSERVER_UID, CACTIVATION_CODE, CSTART_DATE, CEXPIRED_DATE, NGRACE_DAYS, NWARNING_DAYS, CLAST_LOGIN_DATE) "
                    lcQuery += "VALUES ('{1}', '{2}', '{3}', '{4}', '{5}', {6}, {7}, '{8}') "
                    lcQuery = String.Format(lcQuery,
                                        QuoteSqlName(poParam.DatabaseName), EscapeSqlValue(loData.CCOMPANY_ID), EscapeSqlValue(loData.CSERVER_UID), EscapeSqlValue(loData.CACTIVATION_CODE),
                                            EscapeSqlValue(loData.CSTART_DATE), EscapeSqlValue(loData.CEXPIRED_DATE), loData.NGRACE_DAYS, loData.NWARNING_DAYS, EscapeSqlValue(loData.CLAST_LOGIN_DATE))

                    If poParam.InstanceMode = 1 Then
                        loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                    Else
                        If poConnection Is Nothing Then
                            Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                        End If

                        loContext = New System.Data.Linq.DataContext(poConnection)
                        loContext.CommandTimeout = COMMAND_TIMEOUT
                        loContext.ExecuteCommand(lcQuery)
                    End If
                Next

                ' Clears every lock row in the target, not only the rows for this company, as the
                ' last step before commit.
                lcQuery = "USE {0} "
                lcQuery += "DELETE FROM SAT_LOCKING "
                lcQuery = String.Format(lcQuery,
                                        QuoteSqlName(poParam.DatabaseName))
                If poParam.InstanceMode = 1 Then
                    loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
                Else
                    If poConnection Is Nothing Then
                        Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                    End If

                    loContext = New System.Data.Linq.DataContext(poConnection)
                    loContext.CommandTimeout = COMMAND_TIMEOUT
                    loContext.ExecuteCommand(lcQuery)
                End If

                loScope.Complete()
            End Using
        Catch ex As Exception
            ' The original error is recorded before the rollback. If the path lookup fails, PS008
            ' is thrown straight out of this handler instead of joining loEx.
            loEx.Add(ex)

            Dim loResult As DatabaseDTOnon

            loResult = GetPyhsicalPath(poParam, poConnection)

            If loResult Is Nothing Then
                Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008", Nothing, "").ErrDescp)
            End If
            lcQuery = "USE master "
            lcQuery += "RESTORE DATABASE {1} "
            lcQuery += "FROM DISK = '{0}' WITH REPLACE "
            ' Example: target data file "D:\Data\TGT.mdf" restores from
            ' "D:\Data\TGTReplicateTo.bak". No MOVE clauses are needed, because that backup came
            ' from this same database.
            lcQuery = String.Format(lcQuery,
                                    EscapeSqlValue(Path.GetDirectoryName(loResult.DataPhysicalName) + "\" + poParam.DatabaseName + "ReplicateTo" + ".bak"),
                                    QuoteSqlName(poParam.DatabaseName))

            If poConnection Is Nothing Then
                loDb.SqlExecNonQuery(lcQuery, Nothing, True, 0)
            Else
                If poConnection Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                End If

                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                loContext.ExecuteCommand(lcQuery)
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reads the physical paths of a database's data file (type 0) and log file (type 1) from
    ''' sys.database_files after a USE on that database. With a connection the USE stays in effect
    ''' on it afterwards. It returns Nothing when no row comes back, and callers turn that into
    ''' PS008.
    ''' </summary>
    Private Function GetPyhsicalPath(poParam As ParameterDTO, Optional poConnection As SqlConnection = Nothing) As DatabaseDTOnon
        Dim lcQuery As String
        Dim loConn As SqlConnection
        Dim loContext As System.Data.Linq.DataContext
        Dim loDb As R_Db
        Dim loEx As R_Exception
        Dim loResult As New DatabaseDTOnon

        loDb = New R_Db()
        loEx = New R_Exception()
        loConn = New SqlConnection()

        Try
            lcQuery = "USE {0} "
            lcQuery += "DECLARE @logical_data_path nvarchar(max), @logical_log_path nvarchar(max) "
            lcQuery += "SET @logical_data_path = (SELECT physical_name FROM sys.database_files (NOLOCK) WHERE type = 0) "
            lcQuery += "SET @logical_log_path = (SELECT physical_name FROM sys.database_files (NOLOCK) WHERE type = 1) "
            lcQuery += "SELECT @logical_data_path as DataPhysicalName, @logical_log_path as LogPhysicalName "
            lcQuery = String.Format(lcQuery, QuoteSqlName(poParam.DatabaseName))


            If poConnection Is Nothing Then
                loResult = loDb.SqlExecObjectQuery(Of DatabaseDTOnon)(lcQuery).FirstOrDefault()
            Else
                If poConnection Is Nothing Then
                    Throw New Exception(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005", Nothing, "").ErrDescp)
                End If

                loContext = New System.Data.Linq.DataContext(poConnection)
                loContext.CommandTimeout = COMMAND_TIMEOUT
                loResult = loContext.ExecuteQuery(Of DatabaseDTOnon)(lcQuery).FirstOrDefault()
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each quote; for example,
    ''' O'Brien becomes O''Brien. Non-strings go through ToString first. Nothing stays Nothing.
    ''' </summary>
    Private Function EscapeSqlValue(poValue As Object) As String
        If poValue Is Nothing Then
            Return Nothing
        End If

        Return poValue.ToString().Replace("'", "''")
    End Function

    ''' <summary>
    ''' Brackets a database name for USE, BACKUP, RESTORE and ALTER DATABASE, doubling any closing
    ''' bracket inside it. For example, Sales]DB becomes [Sales]]DB].
    ''' </summary>
    Private Function QuoteSqlName(pcName As String) As String
        If pcName Is Nothing Then
            Return Nothing
        End If

        Return "[" & pcName.Replace("]", "]]") & "]"
    End Function
#End Region
End Class
