' Gives the back end its data access. It resolves named connections to a connection string and
' provider, either from the configured DB section or, in multi-tenant mode, from the master
' database's R_Connection table for the current company, and it decrypts the stored password
' segment. GetConnection builds provider-neutral connections from these settings and records the
' session's company, user, program and computer in a temp table for triggers. The query helpers
' open the connection when needed, can close and dispose it afterwards, and return a DataTable, a
' row count, a typed list through a LINQ to SQL DataContext, or a multi-table DataSet. Errors are
' gathered into an R_Exception, with the SQL text attached, and are handed to
' ThrowExceptionIfErrors at the end of each method.
Imports System.Runtime.CompilerServices
Imports System.Configuration
Imports System.Data.Common
Imports R_Common
Imports System.Reflection
Imports System.ComponentModel
Imports System.Transactions
Imports System.Data.SqlClient
Imports System.Data.Linq

''' <summary>
''' Each instance keeps its own timeout and connection cache, so settings resolved once are reused
''' only by later calls on the same R_Db object.
''' </summary>
Public Class R_Db
#Region "Temporary Field"
    ''' <summary>
    ''' Default timeout in seconds for commands and bulk copies. The constructor may replace it from
    ''' configuration. Methods given 0 or less fall back to it, except the full SqlExecObjectQuery
    ''' and SqlExecMultiResult, which pass their timeout through unchanged.
    ''' </summary>
    Private _CommandTimeout As Integer = 600
    ''' <summary>
    ''' Cache of resolved string and provider, keyed by trimmed connection name. An entry is added
    ''' only after its password was found and decrypted, so a failed lookup is attempted again on
    ''' the next call.
    ''' </summary>
    Private _ConnectionAttributes As New Dictionary(Of String, R_ConnectionAttribute)
    ''' <summary>
    ''' Used whenever no connection name is given, and by GetConnectionString and GetProvider.
    ''' </summary>
    Private Const DEFAULT_CONNECTION_NAME As String = "R_DefaultConnectionString"
    ''' <summary>
    ''' Key handed to R_Utility.Decrypt for the password segment of each connection string.
    ''' </summary>
    Private Const DECRYPTION_KEY As String = "<DECRYPTION_KEY>"
    ''' <summary>
    ''' This connection is always resolved from the configuration section, even in multi-tenant
    ''' mode. GetConnectionStringForCompany opens it to read per-company strings, and keeping it out
    ''' of the tenant branch stops that lookup from calling itself again.
    ''' </summary>
    Private Const MASTER_CONNECTION_NAME As String = "R_MasterConnectionString"
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Reads CommandTimeout from the configured DB section. If the section is missing, the cast
    ''' yields Nothing and reading its property throws; the Catch swallows that, so the 600-second
    ''' default stays.
    ''' </summary>
    Public Sub New()
        Try
            _CommandTimeout = CType(CType(ConfigurationManager.GetSection("SollaniaSectionGroup/R_DBSection"), R_DBSection).CommandTimeout, Integer)
        Catch ex As Exception
            'pass, run with default value
        End Try
    End Sub
#End Region

#Region "Bulk Insert for List"

    ''' <summary>
    ''' Bulk-copies through a connection the caller already holds. The copier is disposed here, but
    ''' this method never closes the connection itself.
    ''' </summary>
    Public Sub R_BulkInsert(Of E As Class)(ByVal poConnection As SqlConnection,
                                           ByVal pcTableName As String,
                                           ByVal poList As IList(Of E),
                                           Optional poMapping As Dictionary(Of String, String) = Nothing,
                                           Optional pnCommandTimeout As Integer = 0)
        ' Errors from creating the copier or from _BulkInsert are collected here and passed on
        ' only after Using has disposed the copier.
        Dim loEx As New R_Exception
        Try
            Using loCopy As New SqlBulkCopy(poConnection)
                _BulkInsert(loCopy, pcTableName, poList, poMapping, pnCommandTimeout)
            End Using
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Lets SqlBulkCopy open its own connection from the string, with options such as KeepIdentity
    ''' or FireTriggers. That connection belongs to the copier and ends with it.
    ''' </summary>
    Public Sub R_BulkInsert(Of E As Class)(ByVal pcConnectionString As String,
                                           ByVal pcTableName As String,
                                           ByVal poList As IList(Of E),
                                           Optional poMapping As Dictionary(Of String, String) = Nothing,
                                           Optional pnCommandTimeout As Integer = 0,
                                           Optional peBulkCopyOption As SqlBulkCopyOptions = SqlBulkCopyOptions.Default)
        Dim loEx As New R_Exception
        Try
            Using loCopy As New SqlBulkCopy(pcConnectionString, peBulkCopyOption)
                _BulkInsert(loCopy, pcTableName, poList, poMapping, pnCommandTimeout)
                loCopy.Close()
            End Using
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Shared worker: turns the list into a DataTable whose columns mirror E's simple properties,
    ''' maps each column to its destination, and writes all rows in one WriteToServer call.
    ''' </summary>
    Private Sub _BulkInsert(Of E As Class)(ByVal poSQLBulkCopy As SqlBulkCopy, _
                                           ByVal pcTableName As String, _
                                           ByVal poList As IList(Of E), _
                                           Optional poMapping As Dictionary(Of String, String) = Nothing, _
                                           Optional pnCommandTimeout As Integer = 0)

        Dim loEx As New R_Exception
        Try
            With poSQLBulkCopy
                ' The batch size equals the row count, so the whole list travels as one batch. An
                ' empty list gives 0, which SqlBulkCopy also treats as a single batch.
                .BatchSize = poList.Count
                .DestinationTableName = pcTableName

                ' A timeout of 0 or below means the class default. For example, 0 gives 600
                ' seconds unless configuration changed it, while 30 gives 30.
                If pnCommandTimeout > 0 Then
                    .BulkCopyTimeout = pnCommandTimeout
                Else
                    .BulkCopyTimeout = Me._CommandTimeout
                End If

                Dim loDataTable As New DataTable 'buat Data Table

                'ambil property dari Class yang dijadikan sebagai template Table
                'hanya ambil Property yang Data Type-nya berasal dari namespace System 
                'untuk menghindari terikutnya entity java sript yang tercipta akibat adanya referensi entity
                Dim loPropertyInfo() As PropertyDescriptor = (From propertyInfo As PropertyDescriptor In TypeDescriptor.GetProperties(GetType(E)) _
                                                                Where propertyInfo.PropertyType.Namespace.Equals("System", StringComparison.InvariantCultureIgnoreCase)).ToArray()

                ' The mapping and the DataTable column are added in the same loop, so column i
                ' always corresponds to loPropertyInfo(i); the row loop below relies on this
                ' order.
                For Each loProperty In loPropertyInfo
                    Dim lcSourceColumn As String = ""
                    If poMapping IsNot Nothing Then
                        ' poMapping is keyed by property name and yields the destination column.
                        ' Keys and names are compared trimmed and without case, so key " custid "
                        ' matches property CustId.
                        lcSourceColumn = (From x In poMapping _
                                            Where x.Key.Trim.Equals(loProperty.Name.Trim, StringComparison.InvariantCultureIgnoreCase) _
                                            Select x.Value).FirstOrDefault()
                    End If

                    ' With no mapping entry, the destination column is assumed to carry the
                    ' property's own name.
                    If String.IsNullOrEmpty(lcSourceColumn) Then
                        .ColumnMappings.Add(loProperty.Name, loProperty.Name)
                    Else
                        .ColumnMappings.Add(loProperty.Name, lcSourceColumn.Trim())
                    End If

                    ' DataTable columns cannot be typed Nullable(Of T), so a Nullable(Of Integer)
                    ' property becomes an Integer column. For other types GetUnderlyingType
                    ' returns Nothing, and If falls back to the property type itself.
                    loDataTable.Columns.Add(loProperty.Name, If(Nullable.GetUnderlyingType(loProperty.PropertyType), _
                                                    loProperty.PropertyType))

                Next

                ' One buffer sized to the property count, refilled for each entity before its row
                ' is added.
                Dim lloValues(loPropertyInfo.Length - 1) As Object

                For Each loEntity In poList

                    'cara yang lebih cepat dari; lloValues(i) = CallByName(loEntity, loPropertyInfo(i).Name, vbGet)
                    For i = 0 To lloValues.Length - 1
                        lloValues(i) = loPropertyInfo(i).GetValue(loEntity)
                    Next
                    loDataTable.Rows.Add(lloValues)
                Next
                ' Sends all rows at once; any failure here is collected by the surrounding Catch.
                .WriteToServer(loDataTable)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "Get Connection, Command, Parameter"

    ''' <summary>
    ''' Resolves a connection name to its string and provider, checking the cache first. The stored
    ''' password is encrypted, so the method finds the password segment, decrypts it and splices the
    ''' plain value back in place of the encrypted one.
    ''' </summary>
    Public Function GetConnectionAttribute(Optional ByVal pcConnectionName As String = "") As R_ConnectionAttribute
        Dim loEx As New R_Exception()
        Dim loConSec As Object
        Dim loConAttr As New R_ConnectionAttribute
        Dim lcConnectionString As String = ""

        Try

            ' Blank or whitespace names become the default connection, and other names are
            ' trimmed, so " X " and "X" share one cache entry.
            If String.IsNullOrWhiteSpace(pcConnectionName) Then
                pcConnectionName = DEFAULT_CONNECTION_NAME
            Else
                pcConnectionName = pcConnectionName.Trim()
            End If

            If _ConnectionAttributes.ContainsKey(pcConnectionName) Then
                loConAttr = _ConnectionAttributes(pcConnectionName)
            Else

                ' In multi-tenant mode, every name except the master is resolved from the master
                ' table by the current company. The string stored there carries its provider as a
                ' "Provider=" segment.
                If R_BackGlobalVar.ISMULTI_TENANT AndAlso pcConnectionName <> MASTER_CONNECTION_NAME Then

                    Dim lcKeywordForPassword As String = "Password="
                    Dim lcKeywordForProvider As String = "Provider="
                    Dim lcConnectionStringPassword As String = ""
                    Dim lcConnectionStringProvider As String = ""
                    Dim lcArrayOfLine_Pass() As String = Nothing
                    Dim lcArrayOfLine_Provider() As String = Nothing
                    Dim lcPassword As String = ""
                    Dim lcProvider As String = ""

                    ' Example: "Data Source=srv;Password=<enc>;Provider=System.Data.SqlClient"
                    ' splits on ';' into three segments. The segment starting with "Password="
                    ' yields the value to decrypt, and the "Provider=" segment supplies the
                    ' factory name. If no row was found, Split on Nothing fails, and the outer
                    ' Catch records the failure.
                    lcConnectionString = GetConnectionStringForCompany(R_BackGlobalVar.COMPANY_ID)
                    Dim lcArrayConfig = lcConnectionString.Split(";"c)
                    lcConnectionStringPassword = (From x In lcArrayConfig Where x.StartsWith(lcKeywordForPassword, StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault()
                    ' With no password segment, the error is recorded and Exit Try leaves before
                    ' anything is cached.
                    If lcConnectionStringPassword Is Nothing Then
                        loEx.Add("EBC010", R_ExternalException.R_GetMessageError("EBC010").Trim() & " (Connection " & pcConnectionName.Trim() & ")")
                        Exit Try
                    End If

                    ' Splitting "Password=<enc>" on '=' gives {"Password", "<enc>"}, so element 1
                    ' holds the encrypted value.
                    Dim lcArrayOfLine() As String = lcConnectionStringPassword.Split("="c)
                    If lcArrayOfLine.Count > 1 Then
                        lcPassword = lcArrayOfLine(1)
                    Else
                        lcPassword = lcArrayOfLine(0)
                    End If

                    ' A decryption failure is reported under its own code and jumps to
                    ' ExitAttribute, which again skips the cache.
                    Try
                        lcPassword = R_Utility.Decrypt(lcPassword.Trim(), DECRYPTION_KEY)
                    Catch ex As Exception
                        loEx.Add("EBC011", R_ExternalException.R_GetMessageError("EBC011").Trim() & " (Connection " & pcConnectionName.Trim() & ")")
                        GoTo ExitAttribute
                    End Try

                    ' Rebuilds the segment with the plain value so the Replace below can swap it
                    ' for the encrypted segment.
                    lcPassword = lcKeywordForPassword & lcPassword.Trim()

                    lcConnectionStringProvider = (From x In lcArrayConfig Where x.StartsWith(lcKeywordForProvider, StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault()
                    If lcConnectionStringProvider Is Nothing Then
                        loEx.Add("EBC010", R_ExternalException.R_GetMessageError("EBC010").Trim() & " (Connection " & pcConnectionName.Trim() & ")")
                        Exit Try
                    End If

                    lcArrayOfLine_Provider = lcConnectionStringProvider.Split("="c)
                    If lcArrayOfLine_Provider.Count > 1 Then
                        lcProvider = lcArrayOfLine_Provider(1)
                    Else
                        lcProvider = lcArrayOfLine_Provider(0)
                    End If

                    ' Replace uses the exact segments found above. The example becomes "Data
                    ' Source=srv;Password=plain;", with the provider name kept separately in
                    ' Provider.
                    loConAttr.ConnectionString = lcConnectionString.Replace(lcConnectionStringPassword, lcPassword).Replace(lcConnectionStringProvider, "")
                    loConAttr.Provider = lcProvider
                    ' Cached under the connection name, so later calls with this name on this
                    ' instance skip the master lookup.
                    _ConnectionAttributes.Add(pcConnectionName, loConAttr)

                Else

                    ' Outside multi-tenant mode, and always for the master connection, the named
                    ' entry of the configured DB section supplies the string, the password keyword
                    ' and the provider name.
                    loConSec = ConfigurationManager.GetSection("SollaniaSectionGroup/R_DBSection")
                    If loConSec Is Nothing Then
                        loEx.Add("EBC008", R_ExternalException.R_GetMessageError("EBC008").Trim & " (SollaniaSectionGroup/R_DBSection)")
                        Exit Try
                    End If
                    Dim loDBConfig As R_DBConfig = CType(loConSec, R_DBSection).R_DBConfigs(pcConnectionName)
                    Dim lcArrayConfig = loDBConfig.ConnectionString.Split(";"c)
                    ' The password keyword comes from configuration, so a keyword of "Pwd" finds
                    ' the segment "Pwd=<enc>"; the StartsWith test ignores case.
                    Dim lcPasswordPart As String = (From x In lcArrayConfig Where x.StartsWith(loDBConfig.KeywordForPassword.Trim(), StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault()
                    If lcPasswordPart Is Nothing Then
                        loEx.Add("EBC010", R_ExternalException.R_GetMessageError("EBC010").Trim() & " (Connection " & pcConnectionName.Trim() & ")")
                        Exit Try
                    End If
                    Dim lcArrayOfLine() As String = lcPasswordPart.Split("="c)
                    If lcArrayOfLine.Count > 1 Then
                        lcConnectionString = lcArrayOfLine(1)
                    Else
                        lcConnectionString = lcArrayOfLine(0)
                    End If
                    Try
                        lcConnectionString = R_Utility.Decrypt(lcConnectionString.Trim(), DECRYPTION_KEY)
                    Catch ex As Exception
                        loEx.Add("EBC011", R_ExternalException.R_GetMessageError("EBC011").Trim() & " (Connection " & pcConnectionName.Trim() & ")")
                        GoTo ExitAttribute
                    End Try
                    ' Rebuilds the segment as keyword, '=' and decrypted value, for example
                    ' "Pwd=plain", which then replaces the original segment.
                    lcConnectionString = loDBConfig.KeywordForPassword.Trim() & "=" & lcConnectionString.Trim()
                    loConAttr.ConnectionString = loDBConfig.ConnectionString.Replace(lcPasswordPart, lcConnectionString)
                    loConAttr.Provider = loDBConfig.ProviderName
                    _ConnectionAttributes.Add(pcConnectionName, loConAttr)

                End If
            End If
' Target of the GoTo in both decryption handlers; control leaves the Try from here without caching
' anything.
ExitAttribute:
        Catch ex As Exception

            loEx.Add(ex)
        End Try
        ' Any recorded error is handed to ThrowExceptionIfErrors before the attribute, which may
        ' be only partly filled, is returned.
        loEx.ThrowExceptionIfErrors()

        Return loConAttr
    End Function


    Public Function GetCommandTimeoutDefault() As Integer
        Return _CommandTimeout
    End Function

    ''' <summary>
    ''' The default connection's string, read through the same cache as any other name.
    ''' </summary>
    Private Function GetConnectionString() As String

        Dim loConnAttr As R_ConnectionAttribute = GetConnectionAttribute(DEFAULT_CONNECTION_NAME)
        Dim lcRet As String = loConnAttr.ConnectionString

        Return lcRet

    End Function

    ''' <summary>
    ''' The default connection's provider name, used when callers pass an empty provider.
    ''' </summary>
    Private Function GetProvider() As String

        Dim loConnAttr As R_ConnectionAttribute = GetConnectionAttribute(DEFAULT_CONNECTION_NAME)
        Dim lcRet As String = loConnAttr.Provider

        Return lcRet

    End Function

    ''' <summary>
    ''' Reads the company's connection string through the master connection. The company id is sent
    ''' as a DataContext parameter through the {0} placeholder, and auto-close True closes that
    ''' connection afterwards. With no matching row, Nothing is returned.
    ''' </summary>
    Public Function GetConnectionStringForCompany(ByVal pcCompanyId As String) As String
        Dim loEx As New R_Exception
        Dim lcQuery As String = ""
        Dim lcConnectionString As String = ""
        Dim loConnection As DbConnection = Nothing
        Try
            'Ambil Connection String By Company ID
            loConnection = Me.GetConnection(MASTER_CONNECTION_NAME)
            lcQuery = "SELECT CCONNECTION_STRING FROM R_Connection (NOLOCK) "
            lcQuery &= "WHERE CCOMPANY_ID = {0}"
            lcConnectionString = (SqlExecObjectQuery(Of String)(lcQuery, loConnection, True, New Object() {pcCompanyId})).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return lcConnectionString
    End Function

    ''' <summary>
    ''' Core connection factory. Empty arguments fall back to the default connection's string and
    ''' provider, and the provider name picks the DbProviderFactory. The logging statement below
    ''' opens the connection, so callers normally receive it already open.
    ''' </summary>
    Public Function GetConnection(ByVal pcProvider As String, ByVal pcConnectionString As String) As DbConnection

        Dim loEx As New R_Exception()
        Dim loConn As DbConnection = Nothing
        Dim lcConnStr As String
        Dim lcProvider As String

        Try

            ' Trim would throw on Nothing, which is why the attribute overload turns Nothing into
            ' "" before calling here.
            lcConnStr = pcConnectionString.Trim()
            If String.IsNullOrEmpty(lcConnStr) Then
                lcConnStr = GetConnectionString()
            End If

            lcProvider = pcProvider.Trim()
            If String.IsNullOrEmpty(lcProvider) Then
                lcProvider = GetProvider()
            End If

            ' The provider is an invariant name registered with DbProviderFactories, such as
            ' System.Data.SqlClient. An unknown name throws, and the outer Catch collects the
            ' error.
            loConn = DbProviderFactories.GetFactory(lcProvider).CreateConnection()
            loConn.ConnectionString = lcConnStr

            ' Every failure in this block is ignored, including a context value of Nothing that
            ' makes Trim throw. The connection is still returned, but without the log table and
            ' possibly not yet open.
            Try
                Dim lcQuery As String

                'masukan data company_id, user_id, computer_id, program_id ke #__LogTable
                'sehingga bisa kita pakai untuk user log oleh trigger
                'karena trigger hanya bisa E-Act dari info binary/Sql Text
                Dim lcCompanyId As String = CStr(R_Context._GetInternalContext("COMPANY_ID"))
                Dim lcUserId As String = CStr(R_Context._GetInternalContext("USER_ID"))
                Dim lcUserName As String = CStr(R_Context._GetInternalContext("USER_NAME"))
                Dim lcProgramId As String = CStr(R_Context._GetInternalContext("PROGRAM_ID"))
                Dim lcComputerId As String = CStr(R_Context._GetInternalContext("COMPUTER_ID"))
                ' The temp table lasts for the connection's session. The IF leaves a table that
                ' already exists untouched, so later statements on that session keep the first
                ' values.
                lcQuery = "IF (OBJECT_ID('tempdb..#__LogTable') IS NULL) SELECT CCOMPANY_ID = '{0}', CUSER_ID = '{1}', CPROGRAM_ID = '{2}', CUSER_NAME = '{3}', COMPUTER_ID = '{4}' INTO #__LogTable"
                ' Single quotes are doubled so each value stays inside its string literal: a value
                ' like it's becomes it''s.
                lcQuery = String.Format(lcQuery, lcCompanyId.Trim().Replace("'", "''"), lcUserId.Trim().Replace("'", "''"), lcProgramId.Trim().Replace("'", "''"), lcUserName.Trim().Replace("'", "''"), lcComputerId.Trim().Replace("'", "''"))
                ' False keeps the connection open after this statement. SqlExecNonQuery opens it
                ' if needed, and that open connection is what the caller receives.
                SqlExecNonQuery(lcQuery, loConn, False, 0)

            Catch ex As Exception
                'pass, 
            End Try

        Catch ex As Exception

            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loConn
    End Function

    ''' <summary>
    ''' IIf maps a Nothing string or provider to "", which the core overload then replaces with the
    ''' default connection's values.
    ''' </summary>
    Public Function GetConnection(ByVal poConnectionAttribute As R_ConnectionAttribute) As DbConnection

        Dim lcConnStr As String
        lcConnStr = CStr(IIf(String.IsNullOrEmpty(poConnectionAttribute.ConnectionString), "", poConnectionAttribute.ConnectionString))
        Dim lcProvider As String = CStr(IIf(String.IsNullOrEmpty(poConnectionAttribute.Provider), "", poConnectionAttribute.Provider))

        Return GetConnection(lcProvider, lcConnStr)

    End Function

    ''' <summary>
    ''' Goes from name to cached attribute to an opened connection in one call.
    ''' </summary>
    Public Function GetConnection(Optional ByVal pcConnectionName As String = "") As DbConnection

        Return GetConnection(GetConnectionAttribute(pcConnectionName))

    End Function

    ''' <summary>
    ''' Creates a command with no connection from the provider's factory, using the class timeout
    ''' when the given one is 0 or less. The caller must attach a connection, or pass the command to
    ''' SqlExecQuery or SqlExecNonQuery, which assign one.
    ''' </summary>
    Public Function GetCommand(Optional ByVal pcProvider As String = "", Optional ByVal pnCommandTimeout As Integer = 0) As DbCommand

        Dim loEx As New R_Exception()
        Dim lcProvider As String
        Dim loCmd As DbCommand = Nothing

        Try
            lcProvider = pcProvider.Trim()
            If String.IsNullOrEmpty(lcProvider) Then
                lcProvider = GetProvider()
            End If

            loCmd = DbProviderFactories.GetFactory(lcProvider).CreateCommand()
            loCmd.CommandTimeout = CInt(IIf(pnCommandTimeout > 0, pnCommandTimeout, _CommandTimeout))
        Catch ex As Exception

            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loCmd
    End Function

    ''' <summary>
    ''' Returns a parameter object of the matching provider type for commands built by GetCommand.
    ''' </summary>
    Public Function GetParameter(Optional ByVal pcProvider As String = "") As DbParameter

        Dim loEx As New R_Exception()
        Dim lcProvider As String
        Dim loParam As DbParameter = Nothing

        Try

            lcProvider = pcProvider.Trim()
            If String.IsNullOrEmpty(lcProvider) Then
                lcProvider = GetProvider()
            End If
            loParam = DbProviderFactories.GetFactory(lcProvider).CreateParameter()

        Catch ex As Exception

            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loParam
    End Function

#End Region

#Region "SqlExecQuery"
    ''' <summary>
    ''' With no connection given, a new one comes from GetConnection. Auto-close defaults to True,
    ''' so a connection passed in without that argument is closed and disposed after the query.
    ''' </summary>
    Public Function SqlExecQuery(ByVal pcStatement As String, _
                                 Optional ByVal poDbConnection As DbConnection = Nothing, _
                                 Optional ByVal plAutoCloseConnection As Boolean = True, _
                                 Optional ByVal pnCommandTimeout As Integer = 0) As DataTable
        Dim loEx As New R_Exception()
        Dim loDb As DbConnection
        Dim loDbCommand As DbCommand
        Dim loDataTable As DataTable = Nothing

        Try

            If poDbConnection Is Nothing Then
                loDb = GetConnection()
            Else
                loDb = poDbConnection
            End If

            loDbCommand = loDb.CreateCommand()
            loDbCommand.CommandTimeout = CInt(IIf(pnCommandTimeout > 0, pnCommandTimeout, _CommandTimeout))
            loDbCommand.CommandText = pcStatement

            loDataTable = SqlExecQuery(loDb, loDbCommand, plAutoCloseConnection)

        Catch ex As Exception

            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loDataTable
    End Function

    ''' <summary>
    ''' Loads one result set into a DataTable. The connection is opened only when it is not already
    ''' open, so callers can run several statements in one session and keep its #__LogTable.
    ''' </summary>
    Public Function SqlExecQuery(ByVal poDbConnection As DbConnection, _
                                 ByVal poDbCommand As DbCommand, _
                                 Optional ByVal plAutoCloseConnection As Boolean = False) As DataTable

        Dim loEx As New R_Exception()
        Dim loDataTable As DataTable = New DataTable()
        Dim loDbDataReader As DbDataReader = Nothing

        Try

            Try
                poDbCommand.Connection = poDbConnection

                If poDbConnection.State <> ConnectionState.Open Then
                    poDbConnection.Open()
                End If

                loDbDataReader = poDbCommand.ExecuteReader()
                loDataTable.Load(loDbDataReader, LoadOption.OverwriteChanges)
            Catch ex As Exception
                ' The SQL text is attached as detail "02" to the error just added, which is the
                ' last entry of ErrorList.
                loEx.Add(ex)
                loEx.ErrorList(loEx.ErrorList.Count - 1).ErrorDetails.Add(New R_ErrorDetail("02", _
                                                                                            "Sql Command=" & poDbCommand.CommandText))
            End Try
        Finally
            ' The reader is closed in Finally whatever happened, and before the connection, so a
            ' failed load leaves no reader open.
            If (Not loDbDataReader Is Nothing) AndAlso (Not loDbDataReader.IsClosed) Then
                loDbDataReader.Close()
            End If
            ' Closes and disposes only on request. With auto-close False, the connection stays
            ' open for the caller to reuse and dispose.
            If plAutoCloseConnection AndAlso (Not poDbConnection Is Nothing) AndAlso (poDbConnection.State <> ConnectionState.Closed) Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loDataTable
    End Function
#End Region

#Region "SqlExecNonQuery"
    ''' <summary>
    ''' Works like SqlExecQuery: a new connection when none is given, auto-close True by default,
    ''' and a fallback to the class timeout. Returns the provider's affected-row count.
    ''' </summary>
    Public Function SqlExecNonQuery(ByVal pcStatement As String, _
                                    Optional ByVal poDbConnection As DbConnection = Nothing, _
                                    Optional ByVal plAutoCloseConnection As Boolean = True, _
                                    Optional ByVal pnCommandTimeout As Integer = 0) As Integer

        Dim loEx As New R_Exception()
        Dim loDb As DbConnection
        Dim loDbCommand As DbCommand
        Dim lnRet As Integer

        Try
            If poDbConnection Is Nothing Then
                loDb = GetConnection()
            Else
                loDb = poDbConnection
            End If

            loDbCommand = loDb.CreateCommand()
            loDbCommand.CommandText = pcStatement
            loDbCommand.CommandTimeout = CInt(IIf(pnCommandTimeout > 0, pnCommandTimeout, _CommandTimeout))

            lnRet = SqlExecNonQuery(loDb, loDbCommand, plAutoCloseConnection)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return lnRet

    End Function

    ''' <summary>
    ''' Runs a prepared command on the given connection. GetConnection reaches this through the
    ''' string overload with auto-close False, which opens its fresh connection and creates the log
    ''' table.
    ''' </summary>
    Public Function SqlExecNonQuery(ByVal poDbConnection As DbConnection, ByVal poDbCommand As DbCommand, _
                                    Optional ByVal plAutoCloseConnection As Boolean = False) As Integer

        Dim loEx As New R_Exception()
        Dim lnRet As Integer

        Try

            Try
                poDbCommand.Connection = poDbConnection

                If poDbConnection.State <> ConnectionState.Open Then
                    poDbConnection.Open()
                End If

                lnRet = poDbCommand.ExecuteNonQuery()
            Catch ex As Exception
                loEx.Add(ex)
                loEx.ErrorList(loEx.ErrorList.Count - 1).ErrorDetails.Add(New R_ErrorDetail("02", _
                                                                                            "Sql Command=" & poDbCommand.CommandText))
            End Try
        Finally
            If plAutoCloseConnection AndAlso (Not poDbConnection Is Nothing) AndAlso (poDbConnection.State <> ConnectionState.Closed) Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If
        End Try
        loEx.ThrowExceptionIfErrors()

        Return lnRet

    End Function
#End Region

#Region "SqlExecObjectQuery Common"
    ''' <summary>
    ''' Always uses a new default connection, closes it afterwards and applies the class default
    ''' timeout. Placeholders {0}, {1} and so on in the statement bind to poParams in order.
    ''' </summary>
    Public Function SqlExecObjectQuery(Of E)(ByVal pcStatement As String, _
                                             ByVal ParamArray poParams() As Object) As List(Of E)

        Dim loEx As New R_Exception()
        Dim loObject As List(Of E) = Nothing
        Try
            loObject = SqlExecObjectQuery(Of E)(pcStatement, GetConnection(), True, _
                                               GetCommandTimeoutDefault(), poParams)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loObject

    End Function

    ''' <summary>
    ''' Without this, a statement and a connection bind to the ParamArray overload above, which runs
    ''' on a new connection and sends the given one as a SQL parameter. The caller's connection
    ''' stays open for its later statements.
    ''' </summary>
    Public Function SqlExecObjectQuery(Of E)(ByVal pcStatement As String, ByVal poDbConnection As DbConnection) As List(Of E)
        Return SqlExecObjectQuery(Of E)(pcStatement, poDbConnection, False)
    End Function

    ''' <summary>
    ''' Uses the caller's connection with the class default timeout. With auto-close True, as in
    ''' GetConnectionStringForCompany, that connection is closed and disposed when done.
    ''' </summary>
    Public Function SqlExecObjectQuery(Of E)(ByVal pcStatement As String, _
                                             ByVal poDbConnection As DbConnection, _
                                             ByVal plAutoCloseConnection As Boolean, _
                                             ByVal ParamArray poParams() As Object) As List(Of E)

        Dim loEx As New R_Exception()
        Dim loObject As List(Of E) = Nothing
        Try
            loObject = SqlExecObjectQuery(Of E)(pcStatement, poDbConnection, plAutoCloseConnection, _
                                               GetCommandTimeoutDefault(), poParams)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loObject
    End Function

    ''' <summary>
    ''' Opens the connection if needed and runs the statement through a LINQ to SQL DataContext,
    ''' which maps result columns onto E by name, or onto E itself for a single scalar column such
    ''' as String. The timeout goes to the DataContext as given, with no fallback to the class
    ''' default.
    ''' </summary>
    Public Function SqlExecObjectQuery(Of E)(ByVal pcStatement As String, _
                                             ByVal poDbConnection As DbConnection, _
                                             ByVal plAutoCloseConnection As Boolean, _
                                             ByVal pnCommandTimeout As Integer, _
                                             ByVal ParamArray poParams() As Object) As List(Of E)

        Dim loEx As New R_Exception()
        Dim loListObject As List(Of E) = Nothing

        Try

            If poParams Is Nothing Then
                ' ReDim to -1 gives an empty array, so neither the loop below nor ExecuteQuery
                ' ever sees Nothing.
                ReDim poParams(-1)
            End If

            If poDbConnection.State <> ConnectionState.Open Then
                poDbConnection.Open()
            End If

            Dim loContext As New DataContext(poDbConnection)
            loContext.CommandTimeout = pnCommandTimeout
            ' ToList runs the query now. Without it, results would be enumerated lazily after the
            ' Finally below had already closed and disposed the connection.
            ' A Nothing parameter is NULL, as .NET's ExecuteQuery sends it (Mono's refuses Nothing and DBNull.Value)
            For lnParam As Integer = 0 To poParams.Length - 1
                ' The slot is set to "" rather than removed, so later indices still line up. For
                ' "A = {0} AND B = {1}" with {Nothing, 5}, the text becomes "A = NULL AND B =
                ' {1}", and 5 still binds to {1}.
                If poParams(lnParam) Is Nothing Then pcStatement = pcStatement.Replace("{" & lnParam & "}", "NULL") : poParams(lnParam) = ""
            Next
            loListObject = loContext.ExecuteQuery(Of E)(pcStatement, poParams).ToList()

        Catch ex As Exception

            loEx.Add(ex)
            ' The recorded statement is the text after the NULL substitutions above.
            loEx.ErrorList(loEx.ErrorList.Count - 1).ErrorDetails.Add(New R_ErrorDetail("02", _
                                                                                        "Sql Command=" & pcStatement))
        Finally

            If plAutoCloseConnection AndAlso (Not poDbConnection Is Nothing) AndAlso (poDbConnection.State <> ConnectionState.Closed) Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If

        End Try

        loEx.ThrowExceptionIfErrors()

        Return loListObject

    End Function
#End Region

#Region "Sql Multi Result"

    ''' <summary>
    ''' Builds a command on the given connection, with the timeout used as given, and delegates. The
    ''' command is disposed in Finally whether or not the query succeeded.
    ''' </summary>
    Public Function SqlExecMultiResult(ByVal pcStatement As String, _
                                       ByVal poDbConnection As DbConnection, _
                                       ByVal plAutoCloseConnection As Boolean, _
                                       ByVal pnCommandTimeout As Integer, _
                                       ByVal ParamArray poTableNames() As String) As DataSet

        Dim loEx As New R_Exception()
        Dim loDataSet As DataSet = Nothing
        Dim loDbCommand As DbCommand = Nothing

        Try

            loDbCommand = poDbConnection.CreateCommand
            loDbCommand.CommandTimeout = pnCommandTimeout
            loDbCommand.CommandText = pcStatement
            loDataSet = SqlExecMultiResult(poDbConnection, loDbCommand, plAutoCloseConnection, poTableNames)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (Not loDbCommand Is Nothing) Then
                loDbCommand.Dispose()
                loDbCommand = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loDataSet
    End Function

    ''' <summary>
    ''' Loads every result set of the command into one DataSet, naming the tables from poTableNames
    ''' in order. Two SELECTs with names "Header" and "Detail" yield tables Header and Detail.
    ''' </summary>
    Public Function SqlExecMultiResult(ByVal poDbConnection As DbConnection, ByVal poDbCommand As DbCommand, ByVal plAutoCloseConnection As Boolean, ByVal ParamArray poTableNames() As String) As DataSet
        Dim loEx As New R_Exception()
        Dim loDataSet As DataSet = Nothing
        Dim loDbDataReader As DbDataReader = Nothing

        Try
            Try
                poDbCommand.Connection = poDbConnection
                If poDbConnection.State <> ConnectionState.Open Then
                    poDbConnection.Open()
                End If

                loDbDataReader = poDbCommand.ExecuteReader()
                loDataSet = New DataSet
                loDataSet.Load(loDbDataReader, LoadOption.OverwriteChanges, poTableNames)
            Catch ex As Exception
                loEx.Add(ex)
                loEx.ErrorList(loEx.ErrorList.Count - 1).ErrorDetails.Add(New R_ErrorDetail("02", "Sql Command=" & poDbCommand.CommandText))
            End Try
        Finally
            If (Not loDbDataReader Is Nothing) AndAlso (Not loDbDataReader.IsClosed) Then
                loDbDataReader.Close()
            End If

            ' Same rule as the single-table reader: the reader closes first, and the connection is
            ' closed and disposed only when auto-close is True.
            If plAutoCloseConnection AndAlso (Not poDbConnection Is Nothing) AndAlso (poDbConnection.State <> ConnectionState.Closed) Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loDataSet

    End Function

#End Region

#Region "Transaction scope"
    'Function ini ibaratnya;
    '1. ambil nilai dari C:\Windows\Microsoft.Net\Framework\v4.0.30319\Config\machine.config
    '   Bagian <System.Transactions>

    '    -Transaction timeout default adalah 1 menit,
    '     jadi apabila menggunakan transaction scope dan current time sudah  melewati 1 menit maka pada perintah selanjutnya akan di-rollback
    '   See also Sql 2012 Article
    '   http://msdn.microsoft.com/library/system.web.configuration.machinesectiongroup.aspx
    '2. ganti nilai2 tersebut, agar berlaku untuk aplikasi REAL pada server ini, asalkan transactionnya ReadUncommited! , bukan serialazible.

    Public Function GetTransactionOptions(ByVal pnTimeOut As TimeSpan) As TransactionOptions

        ' The cached flag is set first, so TransactionManager treats its maximum timeout as
        ' already read and uses the value written next instead of machine configuration. Both
        ' fields are static, so the new cap holds for every later transaction in the application
        ' domain.
        SetTransactionManagerField("_cachedMaxTimeout", True)
        SetTransactionManagerField("_maximumTimeout", pnTimeOut)
        Dim options As New TransactionOptions()
        ' A scope created with these options reads rows that other transactions have not yet
        ' committed, and its timeout equals the new cap.
        options.IsolationLevel = System.Transactions.IsolationLevel.ReadUncommitted
        options.Timeout = pnTimeOut
        Return options
    End Function

    ''' <summary>
    ''' Writes a private static field of TransactionManager through reflection. GetField returns
    ''' Nothing when the running framework has no field of that name, and SetValue then throws;
    ''' nothing in this class catches that.
    ''' </summary>
    Private Sub SetTransactionManagerField(ByVal pcFieldName As String, ByVal poValue As Object)
        'Value and Field name
        'set value field _cachedMaxTimeout il TransactionManager to true, and _maximumTimeout to new value
        GetType(TransactionManager).GetField( _
            pcFieldName, _
            BindingFlags.Static Or BindingFlags.NonPublic _
        ).SetValue(Nothing, poValue)
    End Sub
#End Region

End Class
