' Reads pending push notifications for one property from the database, posts each one as a JSON
' request to a configured endpoint, and then marks the recipient row as processed. Main calls
' SendNotif, which opens one connection and loads the property's config rows (an app id and token
' per app type). It then loads the unprocessed recipient rows and, for each, builds a JSON body by
' string concatenation, escaping only the title and message through JsonText. INDIVIDUAL rows
' address the row's CFCM_ID, while ALL rows address every token found for their app type. Errors
' are gathered in an R_Exception and rethrown after the connection is closed.
Imports System.Configuration
Imports System.Data.Common
Imports System.IO
Imports System.Net
Imports R_Common
Imports R_BackEnd

Module Notif_MessageModule
    ''' <summary>
    ''' Any exception escaping SendNotif, including the one its final ThrowExceptionIfErrors raises,
    ''' is logged here instead of propagating further.
    ''' </summary>
    Sub Main()
        Dim loException As New R_Exception

        Try

            SendNotif()

        Catch ex As Exception
            loException.Add(ex)
            Logger.Log.Error(ex)
        End Try

    End Sub

    Private Sub Notif()
        Dim request As HttpWebRequest = TryCast(WebRequest.Create("https://onesignal.com/api/v1/notifications"), HttpWebRequest)
        request.KeepAlive = True
        request.Method = "POST"
        request.ContentType = "application/json; charset=utf-8"
        request.Headers.Add("authorization", "Basic <ONESIGNAL_REST_API_KEY>")

        Dim notif_Message As String = ""

        Dim sFcmId As String = "<PLAYER_ID_1>"
        Dim sFcmId2 As String = "<PLAYER_ID_2>"
        notif_Message = notif_Message + """" + sFcmId + ""","
        notif_Message = notif_Message + """" + sFcmId2 + ""","
        notif_Message = Left(notif_Message, Len(notif_Message) - 1)

        Dim strNotificationJson As String = "{""app_id"": ""<ONESIGNAL_APP_ID>"",""headings"": {""en"": ""Overtime Need Approval""},""small_icon"": ""appicon"",""large_icon"": ""appicon"",""android_group"": """",""url"": ""http://www.google.com"",""android_group_message"": {""en"": ""You have 3 new messages""},""contents"": {""en"": ""Emp 1 ada Overtime yang butuh di approve""},""data"": {""page"":""HOME"",""cref_no"":"""",""vibrate"":""0"",""tag"":""Invoice"",""id"":""" & "c00821" & """,""force_show_in_foreground"":""True""},""include_player_ids"": [" & notif_Message & "]}"
        Dim byteArray = System.Text.Encoding.UTF8.GetBytes(strNotificationJson)

        Dim responseContent As String = Nothing

        Try


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The config query must run first, because each recipient row takes its app id and
    ''' authorization token from the config row whose trimmed CAPP_TYPE equals its own.
    ''' </summary>
    Private Sub SendNotif()
        Dim strApiNotif As String
        Dim lcListHpId As String = ""
        Dim lcQuery As String
        Dim R_Db As New R_BackEnd.R_Db
        Dim ldbConnection As System.Data.Common.DbConnection
        Dim loRec As List(Of GetMobileNotificationMessageResultDTO)
        ' Shared by the outer Try and by every row's update step; whatever it still holds at the
        ' end is thrown once the connection is released.
        Dim loException = New R_Exception

        ' One connection serves every query and update in the run; the Finally block closes and
        ' disposes it.
        ldbConnection = R_Db.GetConnection("")
        Logger.Log.Debug("Start")
        Try
            ' The property id is trimmed before use, so a missing CPROPERTY_ID key throws there
            ' and is handled by the outer Catch.
            Dim lcPropertyId = ConfigurationManager.AppSettings("CPROPERTY_ID")
            Dim lcUrl = ConfigurationManager.AppSettings("URL_NOTIF")
            Dim lcSmall_icon = ConfigurationManager.AppSettings("SMALL_ICON")
            Dim lcLarge_icon = ConfigurationManager.AppSettings("LARGE_ICON")
            Dim lcLogin_ID = ConfigurationManager.AppSettings("CLOGIN_ID")

            Dim loConfig As New List(Of GetMobileNotificationMessageResultDTO)
            ' Each single quote is doubled so the value stays inside the SQL string literal; ab'c
            ' becomes ab''c.
            lcQuery = String.Format("SELECT * FROM GSM_MOBILE_APP_CONFIG(NOLOCK) WHERE CPROPERTY_ID = '{0}'",
                                                                                                Replace(lcPropertyId.Trim, "'", "''"))
            loConfig = R_Db.SqlExecObjectQuery(Of GetMobileNotificationMessageResultDTO)(lcQuery, ldbConnection, False)


            ' Without any config row no app type can match, so Exit Try jumps straight to the
            ' Finally and nothing is sent.
            If loConfig.Count = 0 Then
                Logger.Log.Error("Property Id is invalid")
                Exit Try
            End If


            ' Only recipients with LPROCESS = 0 are fetched, and a row is set to 1 only after its
            ' post gets a reply, so a failed send stays at 0 and is retried on the next run.
            lcQuery = String.Format(" SELECT * FROM GSM_MOBILE_NOTIFICATION(NOLOCK) A " &
                "INNER JOIN GSM_MOBILE_NOTIFICATION_RECIPIENT(NOLOCK) B ON B.CPROPERTY_ID = A.CPROPERTY_ID AND B.CREF_NO = A.CREF_NO " &
                "WHERE B.CPROPERTY_ID = '{0}' AND B.LPROCESS = 0 ",
                                        Replace(lcPropertyId.Trim, "'", "''")
                )
            loRec = R_Db.SqlExecObjectQuery(Of GetMobileNotificationMessageResultDTO)(lcQuery, ldbConnection, False)
            Dim lcUrlRef = ""
            Dim lcPageRef = ""

            If loRec.Count > 0 Then
                For Each row As GetMobileNotificationMessageResultDTO In loRec

                    ' Rows with a blank CFCM_ID are skipped for both recipient types, including
                    ' ALL rows whose body does not use that field.
                    If row.CFCM_ID.Trim <> "" Then

                        ' This check means the two lookups below always find a config row; if
                        ' several rows share the app type, the first one wins.
                        If Not loConfig.Any(Function(a) a.CAPP_TYPE.Trim = row.CAPP_TYPE.Trim) Then
                            Logger.Log.Error("App type config not found: " & row.CAPP_TYPE)
                            Continue For
                        End If
                        Dim lcToken_id = loConfig.Where(Function(a) a.CAPP_TYPE.Trim = row.CAPP_TYPE.Trim) _
                                            .Select(Function(a) a.CTOKEN_ID).FirstOrDefault.ToString
                        Dim lcApp_id = loConfig.Where(Function(a) a.CAPP_TYPE.Trim = row.CAPP_TYPE.Trim) _
                                           .Select(Function(a) a.CAPP_ID).FirstOrDefault.ToString

                        ' A new request is created for each row because an HttpWebRequest can be
                        ' sent only once.
                        Dim request As HttpWebRequest = TryCast(WebRequest.Create(lcUrl), HttpWebRequest)
                        request.KeepAlive = True
                        request.Method = "POST"
                        request.ContentType = "application/json; charset=utf-8"

                        request.Headers.Add("authorization", "Basic " + lcToken_id)

                        ' Reset for each row, so an unknown recipient type, or an ALL row with no
                        ' tokens, leaves the body empty and the row is skipped below.
                        strApiNotif = Nothing
                        If row.CRECIPIENT_TYPE.Trim = "INDIVIDUAL" Then
                            ' Only CTITLE and CMESSAGE go through JsonText; the other values are
                            ' inserted as they are, and lcUrlRef and lcPageRef are empty for every
                            ' row.
                            strApiNotif = "{""app_id"": """ & lcApp_id & """,""headings"": {""en"": """ & JsonText(row.CTITLE) & """},""small_icon"": """ & lcSmall_icon & """,""large_icon"": """ & lcLarge_icon & """,""url"": """ & lcUrlRef & """,""android_group"": """ & row.CMESSAGE_GROUP & """,""contents"": {""en"": """ & JsonText(row.CMESSAGE) & """},""data"": {""page"":""" & lcPageRef & """,""cref_no"":""" & row.CMESSAGE_REF_ID & """},""include_player_ids"": [""" & row.CFCM_ID & """]}"
                        ElseIf row.CRECIPIENT_TYPE.Trim = "ALL" Then

                            Dim lcTokenIdAPP As New List(Of GetMobileNotificationMessageResultDTO)
                            Dim lcTokenAdress As String

                            lcQuery = ""
                            ' EFORM_PRIORITY has an empty case, so, like any unlisted app type, it
                            ' leaves lcQuery empty: no token query runs and no body is built.
                            Select Case row.CAPP_TYPE.Trim
                                Case "EFORM_ADMIN"
                                    lcQuery = " SELECT DISTINCT CTOKEN_ID FROM BPM_USER_ADD_INFO(NOLOCK) WHERE CTOKEN_ID <> ''"
                                Case "EFORM_PRIORITY"
                                Case "EFORM_TENANT"
                                    ' Tenant tokens are limited to the current property, while
                                    ' admin tokens are taken from all users.
                                    lcQuery = String.Format(" SELECT DISTINCT CTOKEN_ID FROM BPM_TENANT(NOLOCK) WHERE CPROPERTY_ID = '{0}' " &
                                            " AND CTOKEN_ID <> ''", Replace(lcPropertyId.Trim, "'", "''"))
                            End Select

                            If lcQuery <> "" Then
                                lcTokenIdAPP = R_Db.SqlExecObjectQuery(Of GetMobileNotificationMessageResultDTO)(lcQuery, ldbConnection, False)
                            End If
                            lcTokenAdress = ""
                            If lcTokenIdAPP.Count > 0 Then
                                For Each rowtoken As GetMobileNotificationMessageResultDTO In lcTokenIdAPP

                                    ' Each token is wrapped in quotes and followed by a comma;
                                    ' tokens t1 and t2 give "t1","t2", with a trailing comma.
                                    lcTokenAdress = lcTokenAdress + """" + rowtoken.CTOKEN_ID + ""","
                                Next
                                ' Safe to cut one character here because the list is non-empty, so
                                ' the string ends with a comma; the example becomes "t1","t2".
                                lcTokenAdress = Left(lcTokenAdress, Len(lcTokenAdress) - 1)

                                strApiNotif = "{""app_id"": """ & lcApp_id & """,""headings"": {""en"": """ & JsonText(row.CTITLE) & """},""small_icon"": """ & lcSmall_icon & """,""large_icon"": """ & lcLarge_icon & """,""url"": """ & lcUrlRef & """,""android_group"": """ & row.CMESSAGE_GROUP & """,""contents"": {""en"": """ & JsonText(row.CMESSAGE) & """},""data"": {""page"":""" & lcPageRef & """,""cref_no"":""" & row.CMESSAGE_REF_ID & """},""include_player_ids"": [" & lcTokenAdress & "]}"

                            End If
                        End If

                        ' Rows that produced no body are logged and left at LPROCESS = 0.
                        If String.IsNullOrEmpty(strApiNotif) Then
                            Logger.Log.Error("No recipient for message " & row.CMESSAGE_ID)
                            Continue For
                        End If
                        Logger.Log.Debug(strApiNotif)
                        Dim byteArray = System.Text.Encoding.UTF8.GetBytes(strApiNotif)

                        Dim responseContent As String = Nothing

                        ' Only INDIVIDUAL and ALL rows can reach this point with a body, so the
                        ' Else branch handles ALL rows.
                        If row.CRECIPIENT_TYPE.Trim = "INDIVIDUAL" Then

                            If row.CFCM_ID.Trim <> "" Then
                                Try
                                    ' The body is written and the stream closed before
                                    ' GetResponse, which sends the request and waits; an error
                                    ' status makes GetResponse throw, so the update is skipped.
                                    Dim writer = request.GetRequestStream()
                                    writer.Write(byteArray, 0, byteArray.Length)
                                    writer.Close()

                                    Dim response = TryCast(request.GetResponse(), HttpWebResponse)
                                    Dim sr = New StreamReader(response.GetResponseStream())
                                    responseContent = sr.ReadToEnd()
                                    sr.Close()
                                    response.Close()
                                    Logger.Log.Debug(responseContent)
                                    Try

                                        ' Rows are marked processed by CMESSAGE_ID, with the
                                        ' configured login recorded as the updater.
                                        lcQuery = "UPDATE GSM_MOBILE_NOTIFICATION_RECIPIENT SET LPROCESS = 1 " &
                                                ",CUPDATE_BY = '" & Replace(lcLogin_ID, "'", "''") & "',DUPDATE_DATE = GETDATE() WHERE CMESSAGE_ID = '" & Replace(row.CMESSAGE_ID, "'", "''") & "'"
                                        Logger.Log.Debug(lcQuery)
                                        R_Db.SqlExecNonQuery(lcQuery, ldbConnection, False, 0)
                                    Catch ex As Exception
                                        ' An update failure is kept and rethrown by the next line
                                        ' into the Catch below, which logs it so the loop can
                                        ' continue with the next row.
                                        loException.Add(ex)
                                    End Try
                                    loException.ThrowExceptionIfErrors()
                                Catch ex As Exception
                                    Logger.Log.Error("send Notif has Error Individual")
                                    Logger.Log.Error(ex)
                                End Try
                            End If
                        Else
                            ' Same write, read and mark sequence as the INDIVIDUAL branch, with
                            ' debug markers between the steps.
                            Try
                                Logger.Log.Debug("mulai send")
                                Dim writer = request.GetRequestStream()
                                Logger.Log.Debug("mulai send2")
                                writer.Write(byteArray, 0, byteArray.Length)
                                writer.Close()
                                Logger.Log.Debug("mulai send3")

                                Dim response = TryCast(request.GetResponse(), HttpWebResponse)
                                Logger.Log.Debug("mulai send4")
                                Dim sr = New StreamReader(response.GetResponseStream())
                                Logger.Log.Debug("mulai send5")
                                responseContent = sr.ReadToEnd()
                                sr.Close()
                                response.Close()
                                Logger.Log.Debug("mulai send6")
                                Logger.Log.Debug(responseContent)

                                Try

                                    lcQuery = "UPDATE GSM_MOBILE_NOTIFICATION_RECIPIENT SET LPROCESS = 1 " &
                                                    ",CUPDATE_BY = '" & Replace(lcLogin_ID, "'", "''") & "',DUPDATE_DATE = GETDATE() WHERE CMESSAGE_ID = '" & Replace(row.CMESSAGE_ID, "'", "''") & "' "
                                    Logger.Log.Debug(lcQuery)
                                    R_Db.SqlExecNonQuery(lcQuery, ldbConnection, False, 0)
                                Catch ex As Exception
                                    loException.Add(ex)
                                End Try
                                loException.ThrowExceptionIfErrors()

                            Catch ex As Exception
                                Logger.Log.Error("send Notif has Error all")
                                Logger.Log.Error(ex)
                            End Try
                        End If


                    End If



                Next
            End If


        Catch ex As Exception
            ' Reached for failures outside the per-row Try blocks, such as the config or recipient
            ' queries; any remaining rows are abandoned and the error is rethrown at the end.
            Logger.Log.Error("Connection has Error")
            loException.Add(ex)
        Finally
            ' The connection is closed only if it is still open, then it is disposed in every
            ' case.
            If ldbConnection IsNot Nothing Then
                If ldbConnection.State <> ConnectionState.Closed Then
                    ldbConnection.Close()
                End If
                ldbConnection.Dispose()
                ldbConnection = Nothing
            End If
        End Try
        Logger.Log.Debug("End")
        ' Rethrown after the Finally so the connection is released first; Main catches and logs
        ' it.
        loException.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Escapes text for a JSON string literal: a quote or backslash is preceded by a backslash,
    ''' while CR, LF and tab use their short escapes. Nothing yields an empty string, so a missing
    ''' title or message becomes "".
    ''' </summary>
    Private Function JsonText(ByVal pcText As String) As String
        If pcText Is Nothing Then Return ""
        Dim loSb As New System.Text.StringBuilder
        For Each lcChar As Char In pcText
            Select Case lcChar
                Case """"c : loSb.Append("\""")
                Case "\"c : loSb.Append("\\")
                Case ControlChars.Cr : loSb.Append("\r")
                Case ControlChars.Lf : loSb.Append("\n")
                Case ControlChars.Tab : loSb.Append("\t")
                Case Else
                    If AscW(lcChar) < 32 Then
                        loSb.Append("\u" & AscW(lcChar).ToString("x4"))
                    Else
                        loSb.Append(lcChar)
                    End If
            End Select
        Next
        Return loSb.ToString()
    End Function

End Module
