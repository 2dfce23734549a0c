Imports R_BackEnd
Imports SAM01400Back

''' <summary>
''' Tests of the SAM-C screens through their back classes on the loaded database (db/load.sh: company RCD,
''' users admin and others, the parameters ChooseCompanyAtLoginPage and SecurityAndAccountPolicy
''' and the one general policy row). Rows a test changes are put back; test keys start with Z.
''' </summary>
<Collection("SAMCBack")>
Public Class SAMCBackTests
    Implements IDisposable

    ''' <summary>
    ''' Clearing the exception rows of RCD, ZTC, admin and ztest before each test lets the add-mode
    ''' saves succeed the first time, so that only the second add can throw.
    ''' </summary>
    Public Sub New()
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    ''' <summary>
    ''' Only the two exception tables are cleared here; the parameter and general policy rows are
    ''' put back by each test's own Finally.
    ''' </summary>
    Private Shared Sub Cleanup()
        For Each lcQuery In {"DELETE FROM GST_COMPANY_SECURITY_POLICY WHERE CCOMPANY_ID IN ('RCD', 'ZTC')",
                             "DELETE FROM GST_USER_SECURITY_POLICY WHERE CUSER_ID IN ('admin', 'ztest')"}
            Call New R_Db().SqlExecNonQuery(lcQuery)
        Next
    End Sub

    ''' <summary>
    ''' First column of the first row; a query with no row throws at Rows(0).
    ''' </summary>
    Private Shared Function Scalar(pcQuery As String) As Object
        Return New R_Db().SqlExecQuery(pcQuery).Rows(0)(0)
    End Function

    <Fact>
    Public Sub SystemParameters_GetEditAndCheckCompany()
        Dim loCls As New SAM01400Cls()
        ' The key DTO names the two parameter ids, and R_GetRecord returns an entry for each, as
        ' the count of 2 checks.
        Dim loKeys As New SAM01400DTO With {.oGST0100DTOCollection = New List(Of SAM01400DTOCollection) From {
            New SAM01400DTOCollection With {.CPARAMETER_ID = "ChooseCompanyAtLoginPage"}, New SAM01400DTOCollection With {.CPARAMETER_ID = "SecurityAndAccountPolicy"}}}
        ' loOld is kept whole so that the Finally can save the loaded values back even when an
        ' assertion fails.
        Dim loOld As SAM01400DTO = loCls.R_GetRecord(loKeys)

        Assert.Equal(2, loOld.oGST0100DTOCollection.Count)
        Try
            ' Both parameters are saved in one edit; the re-read by the same keys shows each
            ' stored value.
            loCls.R_Save(New SAM01400DTO With {.oGST0100DTOCollection = New List(Of SAM01400DTOCollection) From {
                New SAM01400DTOCollection With {.CPARAMETER_ID = "ChooseCompanyAtLoginPage", .CPARAMETER_VALUE = "false"},
                New SAM01400DTOCollection With {.CPARAMETER_ID = "SecurityAndAccountPolicy", .CPARAMETER_VALUE = "bycompany"}}}, eCRUDMode.EditMode)
            Dim loNew = loCls.R_GetRecord(loKeys).oGST0100DTOCollection
            Assert.Equal("false", loNew.Single(Function(x) x.CPARAMETER_ID = "ChooseCompanyAtLoginPage").CPARAMETER_VALUE)
            Assert.Equal("bycompany", loNew.Single(Function(x) x.CPARAMETER_ID = "SecurityAndAccountPolicy").CPARAMETER_VALUE)
        Finally
            loCls.R_Save(loOld, eCRUDMode.EditMode)
        End Try
        ' This runs after the restore: CheckCompany must return the count of all rows in
        ' SAM_COMPANIES at that moment.
        Assert.Equal(CInt(Scalar("SELECT COUNT(1) FROM SAM_COMPANIES")), loCls.CheckCompany())
    End Sub

    <Fact>
    Public Sub GeneralPolicy_GetAndEdit()
        Dim loCls As New GST0200Cls()
        ' Read before the edit so that it can be saved back in the Finally.
        Dim loOld As GST0200DTO = loCls.R_GetRecord(New GST0200DTO())

        Try
            ' A second read gives a separate object to change, so loOld keeps the loaded values.
            Dim loNew As GST0200DTO = loCls.R_GetRecord(New GST0200DTO())
            loNew.LCOMPLEXITY = True
            loNew.IMINIMUM_PASSWORD_LENGTH = 9
            loNew.CMAXIMUM_PASSWORD_AGE_OPTION = "days"
            ' The effective date is stored as eight digits in year, month, day order and read back
            ' unchanged.
            loNew.CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE = "20240301"
            loCls.R_Save(loNew, eCRUDMode.EditMode)
            Dim loRead = loCls.R_GetRecord(New GST0200DTO())
            Assert.True(loRead.LCOMPLEXITY)
            Assert.Equal(9, loRead.IMINIMUM_PASSWORD_LENGTH)
            Assert.Equal("20240301", loRead.CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE)
        Finally
            loCls.R_Save(loOld, eCRUDMode.EditMode)
        End Try
        ' Checks, after the Finally, that the restore put the old minimum length back.
        Assert.Equal(loOld.IMINIMUM_PASSWORD_LENGTH, loCls.R_GetRecord(New GST0200DTO()).IMINIMUM_PASSWORD_LENGTH)
    End Sub

    <Fact>
    Public Sub CompanyException_AddEditListDelete_RefusesDuplicate()
        Dim loCls As New GST0210Cls()
        ' RCD is a company of the loaded database; its exception starts with a minimum length of
        ' 8.
        Dim loRec As New GST0210DTO With {.CCOMPANY_ID = "RCD", .LMINIMUM_PASSWORD_LENGTH = True, .IMINIMUM_PASSWORD_LENGTH = 8, .CMAXIMUM_PASSWORD_AGE_OPTION = "days"}

        ' The company list pairs each id with its name from the loaded data.
        Assert.Contains(loCls.fGetCompanyList(), Function(x) x.CCOMPANY_ID = "RCD" AndAlso x.CCOMPANY_NAME = "Demo Company")
        loCls.R_Save(loRec, eCRUDMode.AddMode)
        ' The second add of RCD must throw.
        Assert.ThrowsAny(Of Exception)(Sub() loCls.R_Save(loRec, eCRUDMode.AddMode))
        loRec.IMINIMUM_PASSWORD_LENGTH = 10
        loRec.LENFORCE_PASSWORD_HISTORY = True
        loCls.R_Save(loRec, eCRUDMode.EditMode)
        Dim loRead As GST0210DTO = loCls.R_GetRecord(New GST0210DTO With {.CCOMPANY_ID = "RCD"})
        Assert.Equal(10, loRead.IMINIMUM_PASSWORD_LENGTH)
        Assert.True(loRead.LENFORCE_PASSWORD_HISTORY)
        ' The exception list carries the company name.
        Assert.Equal("Demo Company", loCls.fGetCompanyExceptionList().Single(Function(x) x.CCOMPANY_ID = "RCD").CCOMPANY_NAME)
        loCls.R_Delete(loRec)
        Assert.DoesNotContain(loCls.fGetCompanyExceptionList(), Function(x) x.CCOMPANY_ID = "RCD")
    End Sub

    <Fact>
    Public Sub UserException_AddEditListDelete_RefusesDuplicate()
        Dim loCls As New GST0220Cls()
        ' admin's exception starts with a password age of 30 days.
        Dim loRec As New GST0220DTO With {.CUSER_ID = "admin", .LMAXIMUM_PASSWORD_AGE = True, .CMAXIMUM_PASSWORD_AGE_OPTION = "days", .IMAXIMUM_PASSWORD_AGE_DAYS = 30}

        Assert.Contains(loCls.fGetUserList(), Function(x) x.CUSER_ID = "admin")
        loCls.R_Save(loRec, eCRUDMode.AddMode)
        Assert.ThrowsAny(Of Exception)(Sub() loCls.R_Save(loRec, eCRUDMode.AddMode))
        ' Switches the age option to a certain day of the month, 15.
        loRec.CMAXIMUM_PASSWORD_AGE_OPTION = "daysofmonth"
        loRec.IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH = 15
        loCls.R_Save(loRec, eCRUDMode.EditMode)
        Dim loRead As GST0220DTO = loCls.R_GetRecord(New GST0220DTO With {.CUSER_ID = "admin"})
        Assert.Equal("daysofmonth", loRead.CMAXIMUM_PASSWORD_AGE_OPTION)
        Assert.Equal(15, loRead.IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH)
        ' The list fills in the user's name for the exception row.
        Assert.False(String.IsNullOrEmpty(loCls.fGetUserExceptionList().Single(Function(x) x.CUSER_ID = "admin").CUSER_NAME))
        loCls.R_Delete(loRec)
        ' Empty needs the table to hold no user exception at all once admin's is deleted, which
        ' holds as long as the loaded database has none and Cleanup has removed ztest's.
        Assert.Empty(loCls.fGetUserExceptionList())
    End Sub

    <Fact>
    Public Sub ForceExpiration_ClearsEveryPasswordDate()
        ' Every user's last change date is kept first, because the call below blanks the dates of
        ' all users, not only test users.
        Dim loDates As DataTable = New R_Db().SqlExecQuery("SELECT CUSER_ID, DLAST_UPDATE_PSWD FROM SAM_USER")

        Try
            Call New GST0230Cls().sSetPasswordExpired()
            ' No user may keep a date after sSetPasswordExpired.
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(1) FROM SAM_USER WHERE DLAST_UPDATE_PSWD IS NOT NULL")))
        Finally
            For Each loRow As DataRow In loDates.Rows
                ' Rows that were already NULL are skipped; the others are written back as text to
                ' the second, so any fraction of a second is not restored.
                If Not IsDBNull(loRow(1)) Then
                    Call New R_Db().SqlExecNonQuery(String.Format("UPDATE SAM_USER SET DLAST_UPDATE_PSWD = '{0:yyyy-MM-dd HH:mm:ss}' WHERE CUSER_ID = '{1}'", loRow(1), loRow(0)))
                End If
            Next
        End Try
    End Sub
End Class
