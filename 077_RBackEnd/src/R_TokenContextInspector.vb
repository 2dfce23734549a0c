Imports System.ServiceModel.Dispatcher
Imports R_Common.R_Exception

''' <summary>
''' Dispatch message inspector for the service host. Before each operation runs, it resets the
''' per-request globals, loads the internal, custom and streaming context headers, checks the access
''' token and updates the user's locking row, each step only for services outside the skip lists.
''' After the operation, it copies the server and custom contexts into the reply headers.
''' </summary>
Public Class R_TokenContextInspector
    Implements IDispatchMessageInspector

    Private Const COMP_ID As String = "COMP_ID"
    ''' <summary>
    ''' Key used to read the user id from the internal context, both when filling the globals and in
    ''' the locking check.
    ''' </summary>
    Private Const USER_ID As String = "USER_ID"

    ''' <summary>
    ''' Returns Nothing as the correlation state, so BeforeSendReply always receives Nothing. Errors
    ''' from inside the Try are collected in loEx and thrown together at the end, and Exit Try skips
    ''' every later check for the request.
    ''' </summary>
    Public Function AfterReceiveRequest(ByRef request As System.ServiceModel.Channels.Message, channel As System.ServiceModel.IClientChannel, instanceContext As System.ServiceModel.InstanceContext) As Object Implements System.ServiceModel.Dispatcher.IDispatchMessageInspector.AfterReceiveRequest

        ' Collects the error codes and messages raised while the request is inspected.
        Dim loEx As New R_Common.R_Exception
        Dim lcServiceName As String
        Dim lnIdx As Integer
        Dim lcOperation As String

        ' The runtime type name of the service instance decides which of the two skip lists below
        ' apply. It is read outside the Try, so a failure here propagates directly instead of
        ' going into loEx.
        lcServiceName = instanceContext.GetServiceInstance().GetType().Name.Trim()

        ' Path.GetFileName keeps the text after the last slash of the action, so an action ending
        ' in "IFoo/GetItem" gives "GetItem". The result is only used for logging.
        lcOperation = System.IO.Path.GetFileName(System.ServiceModel.OperationContext.Current.IncomingMessageHeaders.Action).ToString.Trim

        Try
            R_ContextLogger.Log.Debug("call service " & lcServiceName.Trim & " | " & lcOperation.Trim)
            ' Init value
            R_BackGlobalVar._USER_ID = ""
            ' These globals are reset on every request, so a value from an earlier request cannot
            ' carry over when the matching context key is missing. The defaults set here stay in
            ' force whenever a key below is absent or fails to convert.
            R_BackGlobalVar._PROGRAM_ID = ""
            R_BackGlobalVar._COMPANY_ID = ""
            R_BackGlobalVar._AUTO_INCREMENT_IsAutoIncrement = False
            R_BackGlobalVar._AUTO_INCREMENT_KeyGUID = ""
            R_BackGlobalVar._CULTURE_MENU = 1
            R_BackGlobalVar._CHUNK_SIZE = 131072

            'Get CONTEXT SESSION , CONTEXT TEMPORARY and CONTEXT STREAMING
            lnIdx = request.Headers.FindHeader(R_Common.R_Context.eContextType.R_InternalContext.ToString, String.Empty)
            ' FindHeader returns -1 when no header has that name in the empty namespace, so a
            ' request without an internal context keeps all the defaults.
            If lnIdx <> -1 Then
                Try
                    'GET CULTURE INFO FOR DECIMAL SEPARATOR
                    Dim loCultureinfo As New System.Globalization.CultureInfo(System.Globalization.CultureInfo.CurrentCulture.Name)

                    'CONTEXT
                    R_Common.R_Context._SetInternalContext(request.Headers.GetHeader(Of Dictionary(Of String, Object))(lnIdx))
                    Try
                        ' The decimal-separator key only acts as a switch. Its value is just
                        ' logged, while the separators are fixed to "." and ",".
                        If R_Common.R_Context._GetInternalContext("CULTURE_FORMAT_DecimalSeparator") IsNot Nothing Then
                            With loCultureinfo.NumberFormat
                                .NumberDecimalSeparator = "."
                                .NumberGroupSeparator = ","
                            End With

                            With loCultureinfo.DateTimeFormat
                                ' A pattern read as Nothing makes the setter throw. The empty
                                ' Catch then swallows it, and the thread culture is left
                                ' unchanged.
                                .LongDatePattern = R_Common.R_Context._GetInternalContext("CULTURE_FORMAT_LongDate")
                                .ShortDatePattern = R_Common.R_Context._GetInternalContext("CULTURE_FORMAT_ShortDate")
                                .LongTimePattern = R_Common.R_Context._GetInternalContext("CULTURE_FORMAT_LongTime")
                                .ShortTimePattern = R_Common.R_Context._GetInternalContext("CULTURE_FORMAT_ShortTime")
                            End With

                            ' Only CurrentCulture changes, not CurrentUICulture. This affects
                            ' number and date parsing and formatting for the rest of this thread,
                            ' including the Date.Parse in UpdateLockingActivity.
                            System.Threading.Thread.CurrentThread.CurrentCulture = loCultureinfo
                            R_ContextLogger.Log.Debug("Decimal separator : " & R_Common.R_Context._GetInternalContext("CULTURE_FORMAT_DecimalSeparator"))
                            R_ContextLogger.Log.Debug("Current thread : " & System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                        End If
                    Catch ex As Exception
                    End Try

                    ' Each key is read in its own Try, so a missing or unconvertible value only
                    ' leaves that one global at its default.
                    Try
                        R_BackGlobalVar._USER_ID = R_Common.R_Context._GetInternalContext(R_TokenContextInspector.USER_ID)
                    Catch ex As Exception
                        ' Do nothing if user id doesn't exist
                    End Try
                    Try
                        R_BackGlobalVar._PROGRAM_ID = R_Common.R_Context._GetInternalContext("PROGRAM_ID")
                    Catch ex As Exception
                        ' Do nothing if program id doesn't exist
                    End Try
                    Try
                        R_BackGlobalVar._COMPANY_ID = R_Common.R_Context._GetInternalContext("COMPANY_ID")
                    Catch ex As Exception
                        ' Do nothing if company id doesn't exist
                    End Try
                    Try
                        ' CBool accepts "True"/"False" or numbers, where nonzero gives True. Text
                        ' such as "abc" throws and leaves the default False.
                        R_BackGlobalVar._AUTO_INCREMENT_IsAutoIncrement = CBool(R_Common.R_Context._GetInternalContext("AUTO_INCREMENT_IsAutoIncrement"))
                    Catch ex As Exception
                        ' Do nothing if _AUTO_INCREMENT_IsAutoIncrement doesn't exist
                    End Try
                    Try
                        R_BackGlobalVar._AUTO_INCREMENT_KeyGUID = R_Common.R_Context._GetInternalContext("AUTO_INCREMENT_KeyGUID")
                    Catch ex As Exception
                        ' Do nothing if _AUTO_INCREMENT_KeyGUID doesn't exist
                    End Try
                    Try
                        R_BackGlobalVar._CULTURE_MENU = R_Common.R_Context._GetInternalContext("CULTURE_MENU")
                    Catch ex As Exception
                        ' Do nothing if _CULTURE_MENU doesn't exist
                    End Try
                    Try
                        R_BackGlobalVar._CHUNK_SIZE = R_Common.R_Context._GetInternalContext("CHUNK_SIZE")
                    Catch ex As Exception
                        ' Do nothing if _CHUNK_SIZE doesn't exist
                    End Try
                Catch ex As Exception
                    ' Rethrown to the outer Catch, which adds the error to loEx and logs it.
                    Throw ex
                End Try

            End If

            'TEMPORARY
            lnIdx = request.Headers.FindHeader(R_Common.R_Context.eContextType.R_CustomContext.ToString, String.Empty)
            ' The custom context is stored only when its header is present. The same value is sent
            ' back to the client in BeforeSendReply.
            If lnIdx <> -1 Then
                R_Common.R_Context.R_SetContext(request.Headers.GetHeader(Of Dictionary(Of String, Object))(lnIdx))
            End If

            lnIdx = request.Headers.FindHeader(R_Common.R_Context.eContextType.R_StreamingContext.ToString, String.Empty)
            If lnIdx <> -1 Then
                R_Common.R_Context.R_SetStreamingContext(request.Headers.GetHeader(Of Dictionary(Of String, Object))(lnIdx))
            End If

            ' Services in this list skip the access-token check. Names are compared
            ' case-insensitively, so "loginservice" also matches.
            If Not lcServiceName.Equals("LoginService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_SecurityPolicyService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_LicenseActivationService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("AccessButtonService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_ProcessAndUploadService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("ConsoleService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("ESSMenuService", StringComparison.InvariantCultureIgnoreCase) Then

                Dim loHeadProp As System.ServiceModel.Channels.HttpRequestMessageProperty

                ' The HTTP request property is only present on an HTTP transport. Without it the
                ' token cannot be read, so error "01" is raised and Exit Try also skips the
                ' locking update.
                If request.Properties(System.ServiceModel.Channels.HttpRequestMessageProperty.Name) Is Nothing Then
                    loEx.Add("01", "Token Access not found")
                    Exit Try
                End If

                loHeadProp = CType(request.Properties(System.ServiceModel.Channels.HttpRequestMessageProperty.Name), System.ServiceModel.Channels.HttpRequestMessageProperty)

                If loHeadProp.Headers("ACCESS_TOKEN") Is Nothing Then
                    loEx.Add("01", "Token Access not found")
                    Exit Try
                End If

                ' R_TokenHelper decides whether the token is valid. A False result raises "01" and
                ' stops the inspection.
                If Not R_TokenHelper.ValidateTokeAccess(loHeadProp.Headers("ACCESS_TOKEN")) Then
                    loEx.Add("01", "Token Access not valid")
                    Exit Try
                End If

            End If

            ' This list differs from the one above. It adds MenuService, MenuStreamingService,
            ' R_LockingService and ESSMenuStreamingService, so those services still need a valid
            ' token but do not touch the locking table.
            If Not lcServiceName.Equals("LoginService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_SecurityPolicyService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_LicenseActivationService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("MenuService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("MenuStreamingService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_LockingService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("AccessButtonService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("R_ProcessAndUploadService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("ConsoleService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("ESSMenuService", StringComparison.InvariantCultureIgnoreCase) _
            AndAlso Not lcServiceName.Equals("ESSMenuStreamingService", StringComparison.InvariantCultureIgnoreCase) Then

                Dim lcCompID As String
                Dim lcUserID As String
                Dim lcAppId As String
                Dim lcComputerID As String

                ' CType of Nothing gives Nothing, and it is replaced with "".
                ' UpdateLockingActivity calls Trim on these values, which would fail on Nothing.
                lcCompID = CType(R_Common.R_Context._GetInternalContext("COMPANY_ID"), String)
                If String.IsNullOrEmpty(lcCompID) Then lcCompID = ""
                lcUserID = CType(R_Common.R_Context._GetInternalContext(R_TokenContextInspector.USER_ID), String)
                If String.IsNullOrEmpty(lcUserID) Then lcUserID = ""

                ' Check if user is using ESS
                lcAppId = CType(R_Common.R_Context._GetInternalContext("APPLICATION_ID"), String)
                If String.IsNullOrEmpty(lcAppId) Then lcAppId = ""

                ' Requests from the ESS application skip the locking update. The comparison is
                ' case-sensitive.
                If lcAppId <> "ESS" Then
                    lcComputerID = CType(R_Common.R_Context._GetInternalContext("COMPUTER_ID"), String)
                    If String.IsNullOrEmpty(lcComputerID) Then lcComputerID = ""

                    ' Errors thrown from UpdateLockingActivity are caught below and added to loEx,
                    ' so the client receives them as a service exception.
                    UpdateLockingActivity(lcCompID, lcUserID, lcComputerID)
                End If

            End If

        Catch ex As Exception
            loEx.Add(ex)
            R_ContextLogger.Log.Error(ex)
        End Try

        ' This is the single place where the collected errors become a service exception. When
        ' nothing was collected the request proceeds.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return Nothing
    End Function

    ''' <summary>
    ''' Checks the company's license row, then either refreshes the user's existing SAT_LOCKING row
    ''' or inserts a new one, subject to the same-computer, same-day and concurrent-user rules. Each
    ''' rule failure adds a coded error and stops further queries.
    ''' </summary>
    Public Sub UpdateLockingActivity(ByVal pcCoId As String,
                                     ByVal pcUserId As String,
                                     ByVal pcComputerId As String)

        Dim loEx As R_Common.R_Exception
        Dim loDb As R_Db
        Dim loConn As System.Data.Common.DbConnection
        Dim lcQuery As String
        Dim loRtn As DataTable
        Dim lcLicenseMode As String
        Dim lnTotalUser As Integer
        Dim lnTimeOut As Integer
        Dim lnCurrentUser As Integer
        Dim lcCurrentComputer As String
        Dim lcDateLastActive As String

        loEx = New R_Common.R_Exception
        loDb = New R_Db
        loConn = Nothing

        Try

            ' One connection serves every query in this method and is closed in Finally.
            loConn = loDb.GetConnection("")

            lcQuery = "Select CLICENSE_MODE, NLICENSEE, NTIMEOUT from GST_LICENSE WHERE CCOMPANY_ID='{0}'"
            ' Single quotes are doubled so the value stays inside the SQL literal, for example a'b
            ' becomes a''b.
            lcQuery = String.Format(lcQuery, pcCoId.Trim.Replace("'", "''"))

            loRtn = loDb.SqlExecQuery(lcQuery, loConn, False, 0)
            ' Without a license row for the company, no lock row is read or written.
            If loRtn.Rows.Count <= 0 Then
                loEx.Add("01", "License not found")
                Exit Try
            End If

            lcLicenseMode = loRtn.Rows(0)("CLICENSE_MODE").ToString().Trim()
            ' A DBNull in NLICENSEE or NTIMEOUT makes CInt throw, which lands in the Catch below.
            lnTotalUser = CInt(loRtn.Rows(0)("NLICENSEE"))
            lnTimeOut = CInt(loRtn.Rows(0)("NTIMEOUT"))

            lcQuery = "Select CCOMPUTER_ID, DLAST_ACTIVITY_DATE from SAT_LOCKING WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}'"
            lcQuery = String.Format(lcQuery, pcCoId.Trim.Replace("'", "''"), pcUserId.Trim.Replace("'", "''"))

            loRtn = loDb.SqlExecQuery(lcQuery, loConn, False, 0)
            If loRtn.Rows.Count > 0 Then
                lcCurrentComputer = loRtn.Rows(0)("CCOMPUTER_ID").ToString().Trim()
                ' Check if user login with same computer name
                If Not lcCurrentComputer.Equals(pcComputerId.Trim, StringComparison.InvariantCultureIgnoreCase) Then
                    loEx.Add("02", "Please logout, you already inactive in " & lnTimeOut.ToString.Trim & " minutes and you already login with other computer (" & lcCurrentComputer & ")")
                    Exit Try
                End If

                If R_BackGlobalVar.FORCE_LOGOUT Then
                    ' Date.Parse uses the thread culture, which may have been replaced from the
                    ' context earlier in the request. Fixed-width yyyyMMdd strings compare in the
                    ' same order as the dates they hold, so the string "<" at the next step works
                    ' as a date check.
                    lcDateLastActive = Date.Parse(loRtn.Rows(0)("DLAST_ACTIVITY_DATE").ToString()).Date.ToString("yyyyMMdd")
                    If lcDateLastActive < Date.Now.ToString("yyyyMMdd") Then
                        loEx.Add("04", "Please logout, you already active in different day")
                        Exit Try
                    End If
                End If

                ' getdate() takes the database server's clock, while the day check above uses the
                ' application server's Date.Now.
                lcQuery = "UPDATE SAT_LOCKING SET DLAST_ACTIVITY_DATE=getdate() WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}'"
                lcQuery = String.Format(lcQuery, pcCoId.Trim.Replace("'", "''"), pcUserId.Trim.Replace("'", "''"))
                loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
            Else
                ' When FORCE_LOGOUT is set, a missing lock row means the session was already
                ' removed, so no new row is inserted and "05" is returned.
                If R_BackGlobalVar.FORCE_LOGOUT Then
                    loEx.Add("05", "Please logout, you already inactive in " & lnTimeOut.ToString.Trim & " minutes")
                    Exit Try
                End If

                ' Only the CONCURRENT USER mode limits the number of rows. Other license modes
                ' insert without counting.
                If lcLicenseMode.Equals("CONCURRENT USER", StringComparison.InvariantCultureIgnoreCase) Then
                    lcQuery = "Select JUMLAH=(count(CCOMPANY_ID)) from SAT_LOCKING WHERE CCOMPANY_ID='{0}'"
                    lcQuery = String.Format(lcQuery, pcCoId.Trim.Replace("'", "''"))

                    loRtn = loDb.SqlExecQuery(lcQuery, loConn, False, 0)
                    ' For example, with NLICENSEE 5, five existing rows give 5 >= 5 and the insert
                    ' is refused with "03". Four rows allow the insert, making five.
                    lnCurrentUser = CInt(loRtn.Rows(0)("JUMLAH"))

                    If lnCurrentUser >= lnTotalUser Then
                        loEx.Add("03", "Please logout, you already inactive in " & lnTimeOut.ToString.Trim & " minutes and concurrent users already exceed License number")
                        Exit Try
                    End If
                End If

                ' Login time and activity time both start at the database server's current time.
                lcQuery = "INSERT INTO SAT_LOCKING(CCOMPANY_ID, CUSER_ID, DLOGIN_DATE, DLAST_ACTIVITY_DATE, CCOMPUTER_ID) VALUES('{0}', '{1}', getdate(), getdate(),'{2}')"
                lcQuery = String.Format(lcQuery, pcCoId.Trim.Replace("'", "''"), pcUserId.Trim.Replace("'", "''"), pcComputerId.Trim.Replace("'", "''"))
                loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
            End If

        Catch ex As Exception
            ' Exceptions are collected rather than rethrown, so the connection cleanup in Finally
            ' runs before the throw below.
            loEx.Add(ex)
        Finally
            ' The connection is closed only if it is open, then disposed.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If

            If loDb IsNot Nothing Then
                loDb = Nothing
            End If
        End Try

        ' Thrown only after cleanup. AfterReceiveRequest catches it and adds it to its own error
        ' list.
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Adds each context to the reply only when it is not Nothing. The header names come from the
    ''' same enum used to find request headers, with an empty namespace, so the client can locate
    ''' them the same way.
    ''' </summary>
    Public Sub BeforeSendReply(ByRef reply As System.ServiceModel.Channels.Message, correlationState As Object) Implements System.ServiceModel.Dispatcher.IDispatchMessageInspector.BeforeSendReply
        'Add Context SESSION
        If R_Common.R_Context._GetServerContext() IsNot Nothing Then
            reply.Headers.Add(System.ServiceModel.Channels.MessageHeader.CreateHeader(R_Common.R_Context.eContextType.R_ServerContext.ToString, String.Empty, R_Common.R_Context._GetServerContext()))
        End If
        'Add Context TEMPORARY
        If R_Common.R_Context.R_GetContext IsNot Nothing Then
            reply.Headers.Add(System.ServiceModel.Channels.MessageHeader.CreateHeader(R_Common.R_Context.eContextType.R_CustomContext.ToString, String.Empty, R_Common.R_Context.R_GetContext))
        End If
    End Sub
End Class
