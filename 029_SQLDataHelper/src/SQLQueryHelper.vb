Imports System.Data
Imports System.Data.Linq
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Configuration

Public Class SQLQueryHelper

    ''' <summary>
    ''' Read once per instance from the S_ConnectionString app setting. The key must exist,
    ''' because Trim on a missing value throws while the helper is being constructed.
    ''' </summary>
    Private ReadOnly gcConnectionString As String = ConfigurationManager.AppSettings("S_ConnectionString").Trim()
    ''' <summary>
    ''' This is in seconds, so 300 means five minutes. It applies only where a method sets it
    ''' explicitly below.
    ''' </summary>
    Private ReadOnly COMMAND_TIMEOUT As Short = 300

    ''' <summary>
    ''' Opens its own connection from gcConnectionString. On any error it shows a message box
    ''' and returns an empty list.
    ''' </summary>
    Function _SQLExecObjectQuery(Of E)(ByVal pcStatement As String, ByVal plAutoCloseConnection As Boolean, ByVal ParamArray poParams() As Object) As List(Of E)
        Dim loRet As New List(Of E)
        Dim loConnection As New SqlClient.SqlConnection
        Try
            loConnection.ConnectionString = gcConnectionString
            ' The values fill the {0}, {1}... placeholders in pcStatement in order and are
            ' sent as SQL parameters. An empty array suits a statement with no placeholders.
            If poParams Is Nothing Then poParams = {}
            loConnection.Open()

            Dim loDataContext = New DataContext(loConnection)
            ' ToList reads every row while the connection is still open, before the Finally
            ' block can close it.
            loRet = loDataContext.ExecuteQuery(Of E)(pcStatement, poParams).ToList
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The State check skips a connection whose Open failed, so Close and Dispose run
            ' only on one that actually opened.
            If (Not loConnection Is Nothing) AndAlso Not loConnection.State = ConnectionState.Closed Then
                loConnection.Close()
                loConnection.Dispose()
            End If
        End Try
        Return loRet
    End Function

    ''' <summary>
    ''' Returns the count from ExecuteNonQuery, which is -1 for statements that report no rows.
    ''' On error it shows a message box and returns 0.
    ''' </summary>
    Public Function _SqlExecNonQuery(ByVal pcStatement As String, Optional ByVal plAutoCloseConnection As Boolean = True) As Integer
        Dim liRet As Integer

        Dim loCmd As New SqlClient.SqlCommand
        Dim loConnection As New SqlClient.SqlConnection
        Try
            loConnection.ConnectionString = gcConnectionString
            loConnection.Open()
            loCmd = loConnection.CreateCommand
            loCmd.CommandText = pcStatement
            liRet = loCmd.ExecuteNonQuery
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If (Not loConnection Is Nothing) AndAlso Not loConnection.State = ConnectionState.Closed Then
                loConnection.Close()
                loConnection.Dispose()
            End If
        End Try

        Return liRet
    End Function

    ''' <summary>
    ''' Thực hiện truy vấn và load dữ liệu trả về thành 1 List(of 
    ''' </summary>
    ''' 
    ''' <param name="pcStatement">T-SQL statement (or in theory stored procedure)
    ''' <param name="plAutoCloseConnection">If True(default), close connection after query
    ''' Set False to manually open/close connection. It could be useful when transaction is needed, temporary table, etc...
    ''' <param name="poDbConnection">DBase connection object

    ''' <remarks>With SQLServer stored procedure the count(DbParameters) could be different with count(poParams)
    ''' <returns>aryn kết quả
    Public Function SQLExecObjectQuery(Of E)(ByVal pcStatement As String, _
                                ByVal poDbConnection As Common.DbConnection, ByVal plAutoCloseConnection As Boolean, _
                                ByVal ParamArray poParams() As Object) As List(Of E)
        ' This stays Nothing if any step fails, so callers get Nothing rather than an empty
        ' list.
        Dim loRet As List(Of E)
        Try
            'For t-sql statement return 1 row immediately (not run through whole recordset): must have parameters
            If poParams Is Nothing Then poParams = {}

            ' An already open connection is reused as is, so a caller's transaction or
            ' temporary tables stay in the same session.
            If poDbConnection.State <> ConnectionState.Open Then poDbConnection.Open()

            Dim loDataContext = New DataContext(poDbConnection)
            loDataContext.CommandTimeout = COMMAND_TIMEOUT

            ' ToList materializes the rows before control returns to a caller who may close
            ' the connection.
            loRet = loDataContext.ExecuteQuery(Of E)(pcStatement, poParams).ToList

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If plAutoCloseConnection AndAlso (Not poDbConnection Is Nothing) AndAlso Not poDbConnection.State = ConnectionState.Closed Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If
        End Try

        Return loRet
    End Function

    ''' <summary>
    ''' Thực hiện các tác vụ Append/Update/Delete trên DDBMS



    Public Function SqlExecNonQuery(ByVal pcStatement As String, _
                             Optional ByVal poDbConnection As Common.DbConnection = Nothing, _
                             Optional ByVal plAutoCloseConnection As Boolean = True) As Integer

        Dim loDbCommand As Common.DbCommand
        Dim loDbConnection As Common.DbConnection
        If poDbConnection Is Nothing Then
            ' Without a connection from the caller, one is created from the configured connection string.
            loDbConnection = New SqlClient.SqlConnection(gcConnectionString)
        Else
            loDbConnection = poDbConnection
        End If

        loDbCommand = loDbConnection.CreateCommand
        loDbCommand.CommandText = pcStatement
        loDbCommand.CommandTimeout = COMMAND_TIMEOUT

        Return SqlExecNonQuery(loDbConnection, loDbCommand, plAutoCloseConnection)
    End Function


    ''' <remarks>Potential bugs when reusing commands, connection which results in many overload situations.
    ''' Especially with store procedure, the number of incoming parameters are 
    ''' different with the number the that are actually declared in Transact-SQL
    ''' To reuse command in general: .Parameters.Clear for using with different parameters
    ''' <br>To prevent data corruption, it's necessary to setup the correct order of parameters, 
    ''' It's OK if there is any unused parameter

    Public Function SqlExecNonQuery(ByVal poDbConnection As Common.DbConnection, ByVal poDbCommand As Common.DbCommand, _
                        Optional ByVal plAutoCloseConnection As Boolean = False) As Integer

        ' The command is bound to the passed connection, replacing any it had, so a reused
        ' command runs on this one.
        poDbCommand.Connection = poDbConnection
        poDbCommand.CommandTimeout = COMMAND_TIMEOUT
        Dim liResult As Integer
        Try
            If poDbConnection.State <> ConnectionState.Open Then poDbConnection.Open()
            ' There is no Catch here, so exceptions from Open or ExecuteNonQuery reach the caller
            ' instead of a message box.
            liResult = poDbCommand.ExecuteNonQuery()
        Finally
            If plAutoCloseConnection AndAlso Not (poDbConnection Is Nothing) AndAlso Not poDbConnection.State = ConnectionState.Closed Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If
        End Try
        Return liResult
    End Function

#Region "SqlClient.SqlComman"

    Public Function SqlExecQuery(ByVal pcStatement As String, _
                                 Optional ByVal poDbConnection As Common.DbConnection = Nothing, _
                                 Optional ByVal plAutoCloseConnection As Boolean = True) _
                                 As DataTable
        Dim loRet As DataTable = Nothing
        Dim loDbConnection As Common.DbConnection

        Try
            If poDbConnection Is Nothing Then
                loDbConnection = New SqlClient.SqlConnection(gcConnectionString)
            Else
                loDbConnection = poDbConnection
            End If

            Dim loDbCommand As Common.DbCommand = loDbConnection.CreateCommand()
            loDbCommand.CommandText = pcStatement

            loRet = SqlExecQuery(loDbConnection, loDbCommand, plAutoCloseConnection)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This is Nothing only if building the command fails. A failed query inside the other
        ' overload returns an empty table instead.
        Return loRet
    End Function

    ''' <remarks>Potential bugs when reusing commands, connection which results in many overload situations.
    ''' Especially with store procedure, the number of incoming parameters are 
    ''' different with the number the that are actually declared in Transact-SQL
    ''' To reuse command in general: .Parameters.Clear for using with different parameters
    ''' <br>To prevent data corruption, it's necessary to setup the correct order of parameters, 
    ''' It's OK if there is any unused parameter


    Public Function SqlExecQuery(ByVal poDbConnection As Common.DbConnection, ByVal poDbCommand As Common.DbCommand, _
                                 Optional ByVal plAutoCloseConnection As Boolean = False) _
                                 As DataTable
        ' A fresh table is created on every call, so a failed query returns an empty table
        ' rather than Nothing.
        Dim loRet As New DataTable
        Dim loDataReader As Common.DbDataReader = Nothing
        Try
            poDbCommand.Connection = poDbConnection

            If poDbConnection.State <> ConnectionState.Open Then poDbConnection.Open()
            loDataReader = poDbCommand.ExecuteReader()
            ' OverwriteChanges replaces current and original values for rows with a matching
            ' key. On this new table it simply fills the rows.
            loRet.Load(loDataReader, LoadOption.OverwriteChanges)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The reader is closed first because an open reader keeps its connection busy,
            ' even when the connection is left open for reuse.
            If Not (loDataReader Is Nothing) AndAlso Not loDataReader.IsClosed Then
                loDataReader.Close()
            End If
            If plAutoCloseConnection AndAlso Not (poDbConnection Is Nothing) AndAlso Not poDbConnection.State = ConnectionState.Closed Then
                poDbConnection.Close()
                poDbConnection.Dispose()
            End If
        End Try

        Return loRet
    End Function
#End Region


End Class
