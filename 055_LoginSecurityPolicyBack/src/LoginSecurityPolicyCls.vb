Imports System.Data.Common
Imports R_Common
Imports R_BackEnd

''' <summary>
''' Login and the security and account policy behind IR_SecurityPolicyService. Passwords are stored
''' as R_Utility.HashPassword(password, lower-case user id) in SAM_USER.CPWD. The policy is in force
''' unless GST_PARAMETER SecurityAndAccountPolicy (SAM01400) is "none" or empty: under "bycompany" the
''' company's exception (GST0210, GST_COMPANY_SECURITY_POLICY) where it has one, under "byuser" the
''' general policy with the user's exception to the password expiration (GST0220,
''' GST_USER_SECURITY_POLICY) where it has one, else the general policy (GST0200,
''' GST_GENERAL_SECURITY_POLICY). It is always read here, never taken from the caller.
''' </summary>
Public Class LoginSecurityPolicyCls
    Public Const ACCESS_TOKEN As String = "ACCESS_TOKEN"

    Public Function GetSecurityPolicyParameter() As R_SecurityPolicyParameterDTO
        ' The policy starts as "" and so is off when its parameter row is missing.
        ' lChooseCompanyAtLoginPage stays False unless its row says "true": the value is trimmed,
        ' but the comparison is case-sensitive, so "True" counts as False.
        Dim loRtn As New R_SecurityPolicyParameterDTO With {.cSecurityAndAccountPolicy = ""}

        For Each loRow As DataRow In _Query("SELECT CPARAMETER_ID, CPARAMETER_VALUE FROM GST_PARAMETER WHERE CPARAMETER_ID IN ('ChooseCompanyAtLoginPage', 'SecurityAndAccountPolicy')").Rows
            If CStr(loRow("CPARAMETER_ID")).Trim = "ChooseCompanyAtLoginPage" Then
                loRtn.lChooseCompanyAtLoginPage = _Text(loRow, "CPARAMETER_VALUE") = "true"
            Else
                loRtn.cSecurityAndAccountPolicy = _Text(loRow, "CPARAMETER_VALUE")
            End If
        Next
        Return loRtn
    End Function

    ''' <summary>
    ''' Only cCompanyId and cUserId are taken from poParameter; every policy value is read from the
    ''' tables on each call.
    ''' </summary>
    Public Function GetSecurityPolicy(poParameter As R_SecurityPolicyDTO) As R_SecurityPolicyDTO
        Dim loParam As R_SecurityPolicyParameterDTO = GetSecurityPolicyParameter()
        Dim loRtn As New R_SecurityPolicyDTO With {.cCompanyId = poParameter.cCompanyId, .cUserId = poParameter.cUserId,
                                                   .lChooseCompanyAtLoginPage = loParam.lChooseCompanyAtLoginPage,
                                                   .cSecurityAndAccountPolicy = loParam.cSecurityAndAccountPolicy}
        Dim loTable As DataTable = Nothing

        ' Only exactly "" or "none" returns early, with every flag False and every number 0.
        ' "None" does not match and falls through to the general policy.
        If loRtn.cSecurityAndAccountPolicy = "" OrElse loRtn.cSecurityAndAccountPolicy = "none" Then Return loRtn
        If loRtn.cSecurityAndAccountPolicy = "bycompany" Then
            loTable = _Query("SELECT * FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", If(poParameter.cCompanyId, "").Trim)
        End If
        ' The general policy applies when a "bycompany" company has no row, and also for "byuser"
        ' or any unrecognised value.
        If loTable Is Nothing OrElse loTable.Rows.Count = 0 Then loTable = _Query("SELECT * FROM GST_GENERAL_SECURITY_POLICY")
        ' When there is no general row either, the result keeps every rule off.
        If loTable.Rows.Count = 0 Then Return loRtn

        ' Only the first row is read, and any further rows are ignored.
        Dim loRow As DataRow = loTable.Rows(0)
        With loRtn
            .lMinimumPasswordLength = _Flag(loRow, "LMINIMUM_PASSWORD_LENGTH")
            .nMinimumPasswordLength = _Number(loRow, "IMINIMUM_PASSWORD_LENGTH")
            .lMinimumPasswordAge = _Flag(loRow, "LMINIMUM_PASSWORD_AGE")
            .nMinimumPasswordAge = _Number(loRow, "IMINIMUM_PASSWORD_AGE")
            _SetExpiration(loRtn, loRow)
            .lEnforcePasswordHistory = _Flag(loRow, "LENFORCE_PASSWORD_HISTORY")
            .nEnforcePasswordHistory = _Number(loRow, "IENFORCE_PASSWORD_HISTORY")
            .lComplexity = _Flag(loRow, "LCOMPLEXITY")
            .lIncludeLetter = _Flag(loRow, "LINCLUDE_LETTER")
            .lIncludeUppercase = _Flag(loRow, "LINCLUDE_UPPERCASE")
            .lIncludeLowercase = _Flag(loRow, "LINCLUDE_LOWERCASE")
            .lIncludeNumber = _Flag(loRow, "LINCLUDE_NUMBER")
            .lIncludeSpecialCharacter = _Flag(loRow, "LINCLUDE_SPECIAL_CHARACTER")
            .lCannotContainUserId = _Flag(loRow, "LCANNOT_CONTAIN_USER_ID")
            .lAccountLockoutDuration = _Flag(loRow, "LACCOUNT_LOCKOUT_DURATION")
            .nAccountLockoutDuration = _Number(loRow, "IACCOUNT_LOCKOUT_DURATION")
            .lAccountLockoutThreshold = _Flag(loRow, "LACCOUNT_LOCKOUT_THRESHOLD")
            .nAccountLockoutThreshold = _Number(loRow, "IACCOUNT_LOCKOUT_THRESHOLD")
            .lResetAccountLockoutThreshold = _Flag(loRow, "LRESET_ACCOUNT_LOCKOUT_THRESHOLD")
            .nResetAccountLockoutThreshold = _Number(loRow, "IRESET_ACCOUNT_LOCKOUT_THRESHOLD")
        End With
        ' Under "byuser", each of the user's rows overwrites only the six expiration fields, so
        ' the last row wins. A user with no row keeps the general values.
        If loRtn.cSecurityAndAccountPolicy = "byuser" Then
            For Each loUserRow As DataRow In _Query("SELECT * FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID = @CUSER_ID", "@CUSER_ID", If(poParameter.cUserId, "").Trim).Rows
                _SetExpiration(loRtn, loUserRow)
            Next
        End If
        Return loRtn
    End Function

    ''' <summary>
    ''' The general or company row and the user row must both have these six columns, because the
    ''' DataRow indexer throws an ArgumentException for a missing column.
    ''' </summary>
    Private Shared Sub _SetExpiration(poPolicy As R_SecurityPolicyDTO, poRow As DataRow)
        With poPolicy
            .lMaximumPasswordAge = _Flag(poRow, "LMAXIMUM_PASSWORD_AGE")
            .cMaximumPasswordAgeOption = _Text(poRow, "CMAXIMUM_PASSWORD_AGE_OPTION")
            .nMaximumPasswordAgeDays = _Number(poRow, "IMAXIMUM_PASSWORD_AGE_DAYS")
            .nMaximumPasswordAgeCertainDayOfMonth = _Number(poRow, "IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH")
            .nMaximumPasswordAgeMonth = _Number(poRow, "IMAXIMUM_PASSWORD_AGE_MONTH")
            .cMaximumPasswordAgeMonthEffectiveDate = _Text(poRow, "CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE")
        End With
    End Sub

    ''' <summary>
    ''' True when the policy's password expiration has come: "days" after the last change, or, for
    ''' "daysofmonth", a next-change date (the effective date, then every n months) that no change
    ''' has followed. Without a last change date (GST0230's forced expiration) it has come.
    ''' </summary>
    Private Shared Function _Expired(poPolicy As R_SecurityPolicyDTO, poUser As DataRow) As Boolean
        Dim ldDue As Date

        ' This test comes before the flag check, so a NULL last change counts as expired even when
        ' maximum age is off.
        If IsDBNull(poUser("DLAST_UPDATE_PSWD")) Then Return True
        If Not poPolicy.lMaximumPasswordAge Then Return False
        If poPolicy.cMaximumPasswordAgeOption = "days" Then
            ' With 30 days, a password changed 30 days ago at 09:00 is expired from 09:00 today.
            ' With 0 days it never expires.
            Return poPolicy.nMaximumPasswordAgeDays > 0 AndAlso CDate(poUser("DLAST_UPDATE_PSWD")).AddDays(poPolicy.nMaximumPasswordAgeDays) <= Now
        End If
        ' An effective date that cannot be parsed, an effective date still in the future, or any
        ' other option means not expired.
        If poPolicy.cMaximumPasswordAgeOption <> "daysofmonth" OrElse Not Date.TryParseExact(poPolicy.cMaximumPasswordAgeMonthEffectiveDate, "yyyyMMdd",
            Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, ldDue) OrElse ldDue > Today Then Return False
        ' This steps the due date forward by whole periods while the next step is not after today.
        ' For example, with n = 3 and today 7 months after the effective date E, the due date
        ' moves to E+3, then E+6, and stops because E+9 is later. With n = 0 the due date stays at
        ' E.
        Do While poPolicy.nMaximumPasswordAgeMonth > 0 AndAlso ldDue.AddMonths(poPolicy.nMaximumPasswordAgeMonth) <= Today
            ldDue = ldDue.AddMonths(poPolicy.nMaximumPasswordAgeMonth)
        Loop
        ' ldDue is at midnight, so any change made on the due day itself counts as following it.
        Return CDate(poUser("DLAST_UPDATE_PSWD")) < ldDue
    End Function

    ''' <summary>
    ''' True when the password may be used: no history is enforced, or it is none of the user's
    ''' last n passwords.
    ''' </summary>
    Public Function CheckPasswordHistory(pcCompanyId As String, pcUserId As String, pcHashPassword As String) As Boolean
        Dim loPolicy As R_SecurityPolicyDTO = GetSecurityPolicy(New R_SecurityPolicyDTO With {.cCompanyId = pcCompanyId, .cUserId = pcUserId})

        If Not loPolicy.lEnforcePasswordHistory OrElse loPolicy.nEnforcePasswordHistory <= 0 Then Return True
        ' Only the newest n rows are compared, on trimmed hashes. With n = 3, a password used four
        ' changes ago is allowed again. UpdatePassword adds each new password to the history, so
        ' the current password is always among the n.
        Return Not _Query("SELECT CPWD FROM SAM_USER_PASSWORD_HISTORY WHERE CUSER_ID = @CUSER_ID ORDER BY DCREATE_DATE DESC", "@CUSER_ID", pcUserId).
            Rows.Cast(Of DataRow).Take(loPolicy.nEnforcePasswordHistory).Any(Function(x) _Text(x, "CPWD") = pcHashPassword)
    End Function

    Public Function GetCurrentDate() As String
        ' This is the server's local date, formatted as yyyyMMdd.
        Return Now.ToString("yyyyMMdd")
    End Function

    ''' <summary>
    ''' Failed attempts are forgotten once the reset period has passed since the last one.
    ''' </summary>
    Public Sub ResetAccountLockoutThreshold(pcCompanyId As String, pcUserId As String)
        Dim loPolicy As R_SecurityPolicyDTO = GetSecurityPolicy(New R_SecurityPolicyDTO With {.cCompanyId = pcCompanyId, .cUserId = pcUserId})
        ' _GetUser throws PS001 when the user is not in the company.
        Dim loUser As DataRow = _GetUser(pcCompanyId, pcUserId)

        ' This applies only while the account is unlocked; a locked account is handled by
        ' ResetAccountLockoutDuration. For example, with 30 minutes and a last failure at 10:00,
        ' the count is cleared by a call from 10:30 on.
        If loPolicy.lResetAccountLockoutThreshold AndAlso IsDBNull(loUser("DLOCKOUT_DATE")) AndAlso Not IsDBNull(loUser("DLAST_FAILED_LOGIN")) _
            AndAlso CDate(loUser("DLAST_FAILED_LOGIN")).AddMinutes(loPolicy.nResetAccountLockoutThreshold) <= Now Then
            _Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL WHERE CUSER_ID = @CUSER_ID", "@CUSER_ID", pcUserId)
        End If
    End Sub

    ''' <summary>
    ''' A locked account opens again once the lockout duration has passed; without a duration it
    ''' stays locked.
    ''' </summary>
    Public Sub ResetAccountLockoutDuration(pcCompanyId As String, pcUserId As String)
        Dim loPolicy As R_SecurityPolicyDTO = GetSecurityPolicy(New R_SecurityPolicyDTO With {.cCompanyId = pcCompanyId, .cUserId = pcUserId})
        Dim loUser As DataRow = _GetUser(pcCompanyId, pcUserId)

        ' With the flag on and a duration of 0, the next call unlocks the account at once. For
        ' example, with 15 minutes and a lock at 10:00, the account reopens from 10:15.
        If loPolicy.lAccountLockoutDuration AndAlso Not IsDBNull(loUser("DLOCKOUT_DATE")) _
            AndAlso CDate(loUser("DLOCKOUT_DATE")).AddMinutes(loPolicy.nAccountLockoutDuration) <= Now Then
            _Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = @CUSER_ID", "@CUSER_ID", pcUserId)
        End If
    End Sub

    ''' <summary>
    ''' Only the three checks below run here. The length and complexity flags are returned by
    ''' GetSecurityPolicy but are not applied in this method.
    ''' </summary>
    Public Sub UpdatePassword(poParameter As R_SecurityPolicyDTO, pcHashPassword As String, pcHashCurrentPassword As String)
        Dim loEx As New R_Exception
        Dim loPolicy As R_SecurityPolicyDTO = GetSecurityPolicy(poParameter)
        Dim loUser As DataRow = _GetUser(poParameter.cCompanyId, poParameter.cUserId)

        ' The first failing check wins, so at most one error is reported, in this order: current
        ' password, minimum age, history.
        If _Text(loUser, "CPWD") <> pcHashCurrentPassword Then
            loEx.Add("PS002", "The current password is not valid")
        ElseIf loPolicy.lMinimumPasswordAge AndAlso Not IsDBNull(loUser("DLAST_UPDATE_PSWD")) _
            AndAlso CDate(loUser("DLAST_UPDATE_PSWD")).AddDays(loPolicy.nMinimumPasswordAge) > Now Then
            loEx.Add("PS006", "The password can't be changed before it is " & loPolicy.nMinimumPasswordAge & " days old")
        ElseIf Not CheckPasswordHistory(poParameter.cCompanyId, poParameter.cUserId, pcHashPassword) Then
            loEx.Add("PS007", "The password was one of the last " & loPolicy.nEnforcePasswordHistory & " passwords")
        Else
            ' Setting DLAST_UPDATE_PSWD also restarts the expiration measured by _Expired. Adding
            ' the new hash to the history afterwards makes CheckPasswordHistory refuse it as long
            ' as it is among the last n.
            _Execute("UPDATE SAM_USER SET CPWD = @CPWD, DLAST_UPDATE_PSWD = @DNOW WHERE CUSER_ID = @CUSER_ID",
                     "@CPWD", pcHashPassword, "@DNOW", Now, "@CUSER_ID", poParameter.cUserId)
            _Execute("INSERT INTO SAM_USER_PASSWORD_HISTORY (CUSER_ID, CPWD, DCREATE_DATE) VALUES (@CUSER_ID, @CPWD, @DNOW)",
                     "@CUSER_ID", poParameter.cUserId, "@CPWD", pcHashPassword, "@DNOW", Now)
        End If
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Logs the user on to the company. A wrong password counts a failed attempt and locks the
    ''' account at the threshold; an expired one is refused (PS008) until it is changed; success
    ''' clears the count and hands the access token to the client in the server context under
    ''' ACCESS_TOKEN.
    ''' </summary>
    Public Function SecurityPolicyLogon(poParameter As R_SecurityPolicyDTO, pcHashPassword As String) As Boolean
        Dim loEx As New R_Exception
        Dim loPolicy As R_SecurityPolicyDTO = GetSecurityPolicy(poParameter)
        Dim loUser As DataRow
        Dim lnFailed As Integer
        Dim llLock As Boolean

        ' The duration reset runs first, so a lock whose time is up is lifted before the locked
        ' test below. The threshold reset then clears an old failure count. The user is read again
        ' afterwards because both resets may change the row.
        ResetAccountLockoutDuration(poParameter.cCompanyId, poParameter.cUserId)
        ResetAccountLockoutThreshold(poParameter.cCompanyId, poParameter.cUserId)
        loUser = _GetUser(poParameter.cCompanyId, poParameter.cUserId)
        ' A locked account is refused with PS005 even when the password is right.
        If Not IsDBNull(loUser("DLOCKOUT_DATE")) Then
            loEx.Add("PS005", "The account of " & poParameter.cUserId & " is locked")
            loEx.ThrowExceptionIfErrors()
        End If

        If _Text(loUser, "CPWD") <> pcHashPassword Then
            lnFailed = _Number(loUser, "IFAILED_LOGIN") + 1
            ' For example, with a threshold of 3 and IFAILED_LOGIN at 2, lnFailed becomes 3 and
            ' the account locks now. When the threshold is off or 0, the count grows but never
            ' locks the account.
            llLock = loPolicy.lAccountLockoutThreshold AndAlso loPolicy.nAccountLockoutThreshold > 0 AndAlso lnFailed >= loPolicy.nAccountLockoutThreshold
            _Execute("UPDATE SAM_USER SET IFAILED_LOGIN = @IFAILED, DLAST_FAILED_LOGIN = @DNOW, DLOCKOUT_DATE = @DLOCK WHERE CUSER_ID = @CUSER_ID",
                     "@IFAILED", lnFailed, "@DNOW", Now, "@DLOCK", If(llLock, CObj(Now), Nothing), "@CUSER_ID", poParameter.cUserId)
            ' A wrong password returns False instead of throwing, and the counters have already
            ' been written.
            Return False
        End If

        ' The count is cleared before the expiry check, so a right password that has expired still
        ' leaves no failed attempts. loUser predates this update, but _Expired reads only
        ' DLAST_UPDATE_PSWD.
        _Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL WHERE CUSER_ID = @CUSER_ID", "@CUSER_ID", poParameter.cUserId)
        If _Expired(loPolicy, loUser) Then
            loEx.Add("PS008", "The password of " & poParameter.cUserId & " has expired; change it to log on")
            loEx.ThrowExceptionIfErrors()
        End If
        ' The token carries the user id and the password hash and expires after one day.
        R_Context._SetServerContext(ACCESS_TOKEN, R_TokenHelper.GenerateTokenAccess(New R_AuthenticationData With {
            .TokenType = R_TokenHelper.TOKEN_TYPE_INTERNAL, .UserID = poParameter.cUserId, .Password = pcHashPassword, .ExpiredDays = 1}))
        ' The company's licence, for the client's seat checks (R_GlobalVar.LicenseMode, LicenseNumber).
        For Each loLicense As DataRow In _Query("SELECT CLICENSE_MODE, NLICENSEE FROM GST_LICENSE WHERE CCOMPANY_ID = @CCOMPANY_ID", "@CCOMPANY_ID", poParameter.cCompanyId).Rows
            ' When several license rows exist, the last one wins. Without a row, neither license
            ' key is set in the context.
            R_Context._SetServerContext("LICENSE_MODE", _Text(loLicense, "CLICENSE_MODE"))
            R_Context._SetServerContext("LICENSE_NUMBER", _Number(loLicense, "NLICENSEE").ToString())
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks a plain password, e.g. an approver's; the company is checked only where the login
    ''' page chooses it.
    ''' </summary>
    Public Sub LoginValidation(poParam As R_SecurityPolicyParameterDTO, pcCompId As String, pcUserId As String, pcPassword As String)
        Dim loEx As New R_Exception
        ' When poParam is Nothing or the flag is off, the company becomes "", and _GetUser then
        ' accepts any company.
        Dim loUser As DataRow = _GetUser(If(poParam IsNot Nothing AndAlso poParam.lChooseCompanyAtLoginPage, pcCompId, ""), pcUserId)

        ' The password is hashed with the trimmed, lower-cased user id, matching how CPWD is
        ' stored. Failed attempts are not counted here.
        If _Text(loUser, "CPWD") <> R_Utility.HashPassword(pcPassword, pcUserId.Trim.ToLower) Then
            loEx.Add("PS002", "User id or password is not valid")
        End If
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The user's row, if the user belongs to the company (to any company when it is empty).
    ''' </summary>
    Private Function _GetUser(pcCompanyId As String, pcUserId As String) As DataRow
        Dim loEx As New R_Exception
        ' EXISTS yields at most one row for each user, however many companies the user belongs to.
        ' Both ids are trimmed, and Nothing is treated as "".
        Dim loTable As DataTable = _Query("SELECT CUSER_ID, CPWD, IFAILED_LOGIN, DLAST_FAILED_LOGIN, DLOCKOUT_DATE, DLAST_UPDATE_PSWD FROM SAM_USER U " &
                                          "WHERE U.CUSER_ID = @CUSER_ID AND EXISTS (SELECT 1 FROM SAM_USER_COMPANY C " &
                                          "WHERE C.CUSER_ID = U.CUSER_ID AND (@CCOMPANY_ID = '' OR C.CCOMPANY_ID = @CCOMPANY_ID))",
                                          "@CUSER_ID", If(pcUserId, "").Trim, "@CCOMPANY_ID", If(pcCompanyId, "").Trim)

        If loTable.Rows.Count = 0 Then
            loEx.Add("PS001", "User " & pcUserId & " is not registered for company " & pcCompanyId)
            loEx.ThrowExceptionIfErrors()
        End If
        ' This is reached only when a row exists, because the check above throws otherwise.
        Return loTable.Rows(0)
    End Function

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        ' Each call opens its own R_Db and connection, so consecutive statements do not share a
        ' transaction.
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
        ' Pairs are read two at a time. With five items, only i = 0 and 2 run and the fifth item
        ' is dropped; with none, the loop body never runs.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            ' If() replaces only Nothing with DBNull; any other value is passed through as it is.
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function

    Private Shared Function _Flag(poRow As DataRow, pcColumn As String) As Boolean
        ' A NULL flag reads as False.
        Return Not IsDBNull(poRow(pcColumn)) AndAlso CBool(poRow(pcColumn))
    End Function

    Private Shared Function _Number(poRow As DataRow, pcColumn As String) As Integer
        ' A NULL reads as 0. CInt rounds a fractional value to the nearest integer, with halves
        ' going to the even number, so 2.5 becomes 2.
        Return If(IsDBNull(poRow(pcColumn)), 0, CInt(poRow(pcColumn)))
    End Function

    Private Shared Function _Text(poRow As DataRow, pcColumn As String) As String
        ' A NULL reads as "" and values are trimmed, so NULL, blank and padded text compare as
        ' equal where only spaces differ.
        Return If(IsDBNull(poRow(pcColumn)), "", CStr(poRow(pcColumn)).Trim)
    End Function
End Class
