Imports R_Common
Imports System.Configuration
Imports System.IO

''' <summary>
''' Shared backend steps for chunked uploads. Clients insert numbered byte chunks into
''' GST_SPLIT_UPLOAD under a company, user and GUID key. A process command then has the database
''' join those chunks and hands the result to a class loaded by name, after which the chunk rows are
''' deleted. The class also reads the progress and error rows recorded for the same key.
''' </summary>
Public Class R_ProcessAndUploadBack

#Region "Upload COntrol"
    ''' <summary>
    ''' Removes every chunk row stored under the key's company, user and GUID. SEQ_NO and DATA are
    ''' ignored, so all sequence numbers for the key go at once. Each key part is trimmed and has
    ''' its single quotes doubled before it is put in the statement text, and any database error is
    ''' collected and rethrown as an R_Exception.
    ''' </summary>
    Public Shared Sub R_DeleteUpload(ByVal poData As R_Common.R_UploadData)
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim lcQuery As String

        loEx = New R_Exception()
        loDb = New R_Db()

        Try
            lcQuery = "DELETE GST_SPLIT_UPLOAD " &
            "WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}' AND CKEY_GUID='{2}'"
            lcQuery = String.Format(lcQuery, poData.Key.COMPANY_ID.Trim().Replace("'", "''"), poData.Key.USER_ID.Trim().Replace("'", "''"), poData.Key.KEY_GUID.Trim().Replace("'", "''"))

            loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Shared Sub R_UploadData(ByVal poData As R_Common.R_UploadData)
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loCmd As Common.DbCommand
        Dim lcQuery As String
        Dim loPar As Common.DbParameter

        loEx = New R_Exception()
        loDb = New R_Db()
        loCmd = Nothing

        Try
            loCmd = loDb.GetCommand()
            lcQuery = "insert into GST_SPLIT_UPLOAD(CCOMPANY_ID,CUSER_ID,CKEY_GUID,ISEQ_NO,ODATA) " +
            "VALUES('{0}','{1}','{2}',{3},@Data)"

            lcQuery = String.Format(lcQuery, poData.Key.COMPANY_ID.Trim().Replace("'", "''"), poData.Key.USER_ID.Trim().Replace("'", "''"), poData.Key.KEY_GUID.Trim().Replace("'", "''"), poData.SEQ_NO.ToString().Trim())

            loCmd.CommandText = lcQuery

            loPar = loDb.GetParameter()
            With loPar
                .ParameterName = "@Data"
                .DbType = DbType.Binary
                .Value = IIf(poData.DATA Is Nothing, DBNull.Value, poData.DATA)
            End With
            loCmd.Parameters.Add(loPar)

            loDb.SqlExecNonQuery(loDb.GetConnection, loCmd, True)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Parameters are cleared and the connection detached before disposal, so the command
            ' keeps no references after the call, whether or not the insert failed.
            If Not loCmd Is Nothing Then
                loCmd.Parameters.Clear()
                loCmd.Connection = Nothing
                loCmd.Dispose()
                loCmd = Nothing
            End If

            If Not loDb Is Nothing Then
                loDb = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Dispatches on UploadType to one of three handlers. An UploadType that matches none of the
    ''' cases does nothing and raises no error.
    ''' </summary>
    Public Shared Sub R_ProcessData(ByVal podata As R_Common.R_UploadCommand)
        Dim loEx As R_Exception

        loEx = New R_Exception()
        Try
            Select Case podata.UploadType
                Case eUploadType.Attachment
                    _AttachFile(podata)
                Case eUploadType.BatchProcess
                    _BatchProcess(podata)
                Case eUploadType.ProcessFile
                    _ProcessFile(podata)
            End Select
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Batch flow: the combined chunk bytes for the key become BigObject, and the class named in
    ''' ClassName is created and cast to R_IBatchProcess. The chunk rows are deleted only after
    ''' R_BatchProcess returns without throwing, so a failed cast or failed processing leaves them
    ''' in GST_SPLIT_UPLOAD.
    ''' </summary>
    Private Shared Sub _BatchProcess(ByVal podata As R_Common.R_UploadCommand)
        Dim loEx As R_Exception
        Dim loPar As R_BatchProcessPar
        Dim lobatch As Object
        Dim loDelUpl As R_Common.R_UploadData

        loEx = New R_Exception()

        Try
            loPar.Key = podata.Key
            loPar.BigObject = _CombineSQLByte(loPar.Key)
            loPar.UserParameters = podata.UserParameters
            lobatch = _InstantiateClass(podata.ClassName)
            DirectCast(lobatch, R_Common.R_IBatchProcess).R_BatchProcess(loPar)

            loDelUpl.Key = podata.Key
            R_DeleteUpload(loDelUpl)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            lobatch = Nothing
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Attachment flow: the file bytes are read from the chunk set whose GUID has "_1" appended,
    ''' while the plain key is passed to the handler together with the File info. After R_AttachFile
    ''' succeeds, the chunk rows under both the plain key and the "_1" key are deleted.
    ''' </summary>
    Private Shared Sub _AttachFile(ByVal podata As R_Common.R_UploadCommand)
        Dim loEx As R_Exception
        Dim loPar As R_AttachFilePar
        Dim lobatch As Object
        Dim loDelUpl As R_Common.R_UploadData
        Dim loKey As R_UploadAndProcessKey


        loEx = New R_Exception()

        Try
            loKey = podata.Key
            ' The GUID is trimmed first, so " ab12 " becomes "ab12_1".
            loKey.KEY_GUID = podata.Key.KEY_GUID.Trim() + "_1"
            loPar.Key = podata.Key
            loPar.File = podata.File
            loPar.BigObject = _CombineSQLByte(loKey)
            loPar.UserParameters = podata.UserParameters
            lobatch = _InstantiateClass(podata.ClassName)
            DirectCast(lobatch, R_Common.R_IAttachFile).R_AttachFile(loPar)

            loDelUpl.Key = podata.Key
            R_DeleteUpload(loDelUpl)

            loDelUpl.Key = loKey
            R_DeleteUpload(loDelUpl)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            lobatch = Nothing
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' File flow: the chunks are turned into a file inside the folder named by the R_SQL_TEMP_DIR
    ''' app setting, and the loaded R_IProcessFile class receives only that path, not the bytes. A
    ''' missing setting or an invalid file name stops the flow with error "01" before anything is
    ''' written. Chunk rows are deleted once processing succeeds; the file itself is not removed
    ''' here.
    ''' </summary>
    Private Shared Sub _ProcessFile(ByVal podata As R_Common.R_UploadCommand)
        Dim loDelUpl As R_Common.R_UploadData
        Dim loEx As R_Exception
        Dim loPar As R_ProcessFilePar
        Dim loProcess As Object
        Dim lcTempFileFolder As String
        Dim lcFilePath As String

        loEx = New R_Exception()
        Try

            lcTempFileFolder = ConfigurationManager.AppSettings("R_SQL_TEMP_DIR")
            If String.IsNullOrEmpty(lcTempFileFolder) Then
                loEx.Add("01", "Setting for R_SQL_TEMP_DIR not found at web.config")
                ' Exit Try skips the rest of the block but still reaches ThrowExceptionIfErrors,
                ' which raises the collected error.
                Exit Try
            End If
            ' The name is the user id, an underscore, the GUID and the extension, with a dot added
            ' only when one is missing. User "u1", GUID "g9" and extension "xlsx" give
            ' "u1_g9.xlsx", and ".xlsx" gives the same name.
            lcFilePath = podata.Key.USER_ID.Trim() + "_" + podata.Key.KEY_GUID.Trim() +
                                         IIf(podata.File.FileExtension.Trim().StartsWith("."), "", ".") + podata.File.FileExtension
            ' The check runs on the bare name before the folder is joined, because the folder path
            ' contains separators that GetInvalidFileNameChars would reject.
            If lcFilePath.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
                loEx.Add("01", "Invalid upload file name " + lcFilePath)
                Exit Try
            End If
            lcFilePath = IO.Path.Combine(lcTempFileFolder, lcFilePath)

            ' The file is built by the stored procedure from the key's chunk rows, and
            ' R_ProcessFile then receives that same path.
            _CombineAndCreateFile(podata.Key, lcFilePath)

            loPar.Key = podata.Key
            loPar.FilePath = lcFilePath
            loPar.UserParameters = podata.UserParameters
            loProcess = _InstantiateClass(podata.ClassName)
            DirectCast(loProcess, R_Common.R_IProcessFile).R_ProcessFile(loPar)

            loDelUpl.Key = podata.Key
            R_DeleteUpload(loDelUpl)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loProcess = Nothing
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

    ''' <summary>
    ''' Row shapes for SqlExecObjectQuery; their property names match the selected column names.
    ''' </summary>
    Private Class _ErrorStatus
        Public Property ISEQ_NO As Integer
        Public Property CERROR_MESSAGE As String
    End Class

    Private Class _ProcessStatus
        Public Property ISTEP As Integer
        Public Property CPROCESS_STATUS As String
        Public Property IFINISH As Integer
    End Class

    Private Class ResultClass
        Public Property Hasil() As Byte()
    End Class

    ''' <summary>
    ''' Reads the errors recorded for an upload. KEY_GUID carries three "|"-separated fields: the
    ''' GUID, a page number and a page size, as in "g9|2|50". Page 0 returns one item whose SeqNo
    ''' holds the count of error rows and whose message is empty. Any other page returns that page
    ''' of rows, ordered by ISEQ_NO. A KEY_GUID with fewer than three parts, or with non-numeric
    ''' page fields, fails and is rethrown as an R_Exception.
    ''' </summary>
    Public Shared Function R_GetErrorProcess(ByVal poErrorStatusParam As R_Common.R_UploadAndProcessKey) As System.Collections.Generic.List(Of R_Common.R_ErrorStatusReturn)
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim lcQuery As String
        Dim loResult As System.Collections.Generic.List(Of R_Common.R_ErrorStatusReturn)

        loEx = New R_Exception()
        loDb = New R_Db()

        Try
            Dim pageNo As Integer
            Dim pageSize As Integer
            Dim pcKeyGuid As String
            Dim arrString() As String

            arrString = poErrorStatusParam.KEY_GUID.Split("|")

            pcKeyGuid = arrString(0).Trim()
            pageNo = CType(arrString(1), Integer)
            pageSize = CType(arrString(2), Integer)

            If pageNo = 0 Then
                lcQuery = "Select Jumlah=count(*) From GST_UPLOAD_ERROR_STATUS (NOLOCK) WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}' AND CKEY_GUID='{2}'"
                lcQuery = String.Format(lcQuery, poErrorStatusParam.COMPANY_ID.Trim().Replace("'", "''"), poErrorStatusParam.USER_ID.Trim().Replace("'", "''"), pcKeyGuid.Replace("'", "''"))

                Dim loTempResult As DataTable
                loTempResult = loDb.SqlExecQuery(lcQuery)
                Dim loReturn As R_Common.R_ErrorStatusReturn
                loReturn.SeqNo = loTempResult.Rows(0)(0)
                loReturn.ErrorMessage = ""
                loResult = New System.Collections.Generic.List(Of R_Common.R_ErrorStatusReturn)
                loResult.Add(loReturn)
            Else

                ' The CTE numbers at most page times size rows by ISEQ_NO, and the outer select
                ' keeps those past (page - 1) times size. For page 3 and size 20 it returns rows
                ' 41 to 60.
                lcQuery = " With SQLPaging As ( Select Top({3} * {4}) ROW_NUMBER() OVER (ORDER BY ISEQ_NO asc) as resultNum, ISEQ_NO, CERROR_MESSAGE From GST_UPLOAD_ERROR_STATUS WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}' AND CKEY_GUID='{2}') "
                lcQuery += "select ISEQ_NO, CERROR_MESSAGE from SQLPaging with (nolock) where resultNum > (({3} - 1) * {4})"

                lcQuery = String.Format(lcQuery, poErrorStatusParam.COMPANY_ID.Trim().Replace("'", "''"), poErrorStatusParam.USER_ID.Trim().Replace("'", "''"), pcKeyGuid.Replace("'", "''"), pageNo, pageSize)


                Dim loTempResult As System.Collections.Generic.List(Of _ErrorStatus)
                loTempResult = loDb.SqlExecObjectQuery(Of _ErrorStatus)(lcQuery)

                loResult = loTempResult.Select(Function(x) New R_Common.R_ErrorStatusReturn With {.SeqNo = x.ISEQ_NO, .ErrorMessage = x.CERROR_MESSAGE}).ToList

            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        ' The result is assigned only after ThrowExceptionIfErrors, so it is returned only when no
        ' error was collected.
        R_GetErrorProcess = loResult
    End Function

    ''' <summary>
    ''' Reads the single progress row for the key. SingleOrDefault throws when more than one row
    ''' matches, and that surfaces as an R_Exception. When no row exists, the result reads as step
    ''' 0, finish 0 and an empty status.
    ''' </summary>
    Public Shared Function R_MonitoringProcess(ByVal poMonitorParam As R_Common.R_UploadAndProcessKey) As R_Common.R_MonitoringReturn
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim lcQuery As String
        Dim loResult As _ProcessStatus
        Dim loRtn As R_Common.R_MonitoringReturn

        loEx = New R_Exception()
        loDb = New R_Db()

        Try
            lcQuery = "Select ISTEP, CPROCESS_STATUS, IFINISH From GST_UPLOAD_PROCESS_STATUS (NOLOCK) WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}' AND CKEY_GUID='{2}'"
            lcQuery = String.Format(lcQuery, poMonitorParam.COMPANY_ID.Trim().Replace("'", "''"), poMonitorParam.USER_ID.Trim().Replace("'", "''"), poMonitorParam.KEY_GUID.Trim().Replace("'", "''"))

            loResult = loDb.SqlExecObjectQuery(Of _ProcessStatus)(lcQuery).SingleOrDefault()
            If Not loResult Is Nothing Then
                loRtn.IStep = loResult.ISTEP
                loRtn.lFinish = loResult.IFINISH
                loRtn.ProcessStatus = loResult.CPROCESS_STATUS
            Else
                loRtn.IStep = 0
                loRtn.lFinish = 0
                loRtn.ProcessStatus = ""
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        R_MonitoringProcess = loRtn
    End Function

#Region "Private Function"


    ''' <summary>
    ''' Asks RSP_CombineAndConvertByteToFile to build the file at pcFilePath from the key's chunk
    ''' rows. Nothing is returned, so a failure shows up only as an exception.
    ''' </summary>
    Private Shared Sub _CombineAndCreateFile(ByVal poKey As R_Common.R_UploadAndProcessKey, ByVal pcFilePath As String)
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim lcQuery As String

        loEx = New R_Exception()
        loDb = New R_Db()

        Try
            lcQuery = "exec dbo.RSP_CombineAndConvertByteToFile '" + poKey.COMPANY_ID.Trim().Replace("'", "''") + "','" +
                        poKey.USER_ID.Trim().Replace("'", "''") + "','" + poKey.KEY_GUID.Trim().Replace("'", "''") + "','" + pcFilePath.Trim().Replace("'", "''") + "' "
            loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Joins the key's chunks through the scalar function RFN_CombineByte. The column alias Hasil
    ''' maps onto ResultClass.Hasil, and when no row comes back the function returns Nothing.
    ''' </summary>
    Private Shared Function _CombineSQLByte(ByVal poKey As R_Common.R_UploadAndProcessKey) As Byte()
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim lcQuery As String
        Dim loResult As ResultClass
        Dim lobyte() As Byte

        loEx = New R_Exception()
        loDb = New R_Db()

        Try
            lcQuery = "Select dbo.RFN_CombineByte('" + poKey.COMPANY_ID.Trim().Replace("'", "''") + "','" +
                        poKey.USER_ID.Trim().Replace("'", "''") + "','" + poKey.KEY_GUID.Trim().Replace("'", "''") + "') as Hasil "
            loResult = loDb.SqlExecObjectQuery(Of ResultClass)(lcQuery).SingleOrDefault

            lobyte = Nothing
            If Not loResult Is Nothing Then
                lobyte = loResult.Hasil
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return lobyte

    End Function

    ''' <summary>
    ''' Returns the R_SQL_TEMP_DIR setting with surrounding spaces removed.
    ''' </summary>
    Private Shared Function _GetSQLTempDir() As String
        Return ConfigurationManager.AppSettings("R_SQL_TEMP_DIR").Trim()
    End Function

    ''' <summary>
    ''' Turns ClassName into an object. The text before the first dot is taken as the assembly file
    ''' name, searched first as bin/&lt;name&gt;.dll under the application base folder and then as
    ''' &lt;name&gt;.dll directly in it. The full name is then looked up in that assembly, ignoring
    ''' case. For "Sales.Upload.Importer" the file is Sales.dll and the type is
    ''' Sales.Upload.Importer. EBC006A covers a bad or missing file, EBC006 an absent type and
    ''' EBC006B a creation that returns nothing.
    ''' </summary>
    Private Shared Function _InstantiateClass(ByVal pcCompleteClass As String) As Object
        Dim loAssembly As System.Reflection.Assembly
        Dim loType As System.Type
        Dim loObj As Object
        Dim lcDir As String
        Dim lcPath As String
        Dim lcAssemblyName As String

        Dim loEx As New R_Common.R_Exception
        Try
            lcDir = System.AppDomain.CurrentDomain.BaseDirectory.Trim()
            lcAssemblyName = pcCompleteClass.Split(".")(0).Trim()
            If String.IsNullOrEmpty(lcAssemblyName) OrElse lcAssemblyName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
                loEx.Add("EBC006A", "File " + lcAssemblyName + ".dll not found")
                Exit Try
            End If
            lcPath = Path.Combine(lcDir, "bin/" + lcAssemblyName + ".dll")

            'Check first is it exists in BIN subdirectory
            If Not IO.File.Exists(lcPath) Then
                'If not exists, check it directly
                lcPath = Path.Combine(lcDir, lcAssemblyName + ".dll")
                If Not IO.File.Exists(lcPath) Then
                    loEx.Add("EBC006A", "File " + lcPath + " not found")
                    Exit Try
                End If
            End If

            loAssembly = Reflection.Assembly.LoadFile(lcPath)

            loType = loAssembly.GetType(pcCompleteClass.Trim(), False, True)
            If loType Is Nothing Then
                loEx.Add("EBC006", R_ExternalException.R_GetMessageError("EBC006").Trim())
                Exit Try
            End If


            ' CreateInstance needs a public parameterless constructor; any exception it throws is
            ' collected like the others.
            loObj = Activator.CreateInstance(loType)

            If loObj Is Nothing Then
                loEx.Add("EBC006B", "Loading fail for Class " + pcCompleteClass)
                Exit Try
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        ' This line is reached only when no error was collected, because ThrowExceptionIfErrors
        ' raises first.
        Return loObj
    End Function

#End Region

End Class
