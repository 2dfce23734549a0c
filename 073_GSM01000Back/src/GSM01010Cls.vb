' Maintains the ILAST_NUMBER counter in GSM_TRANSACTION_NUMBER, keyed by property, transaction
' code, year, period and department. The base business object drives display, save and delete
' through the three overrides, each using all five key columns. The public methods feed a grid and
' two combo lists. They also answer whether a period, department or transaction code exists for
' the property. As in the batch class, values reach SQL only through the local EscapeSql, which
' doubles single quotes.
Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports GSM01000Common

Public Class GSM01010Cls
    Inherits R_BusinessObject(Of GSM01010DTO)

    ''' <summary>
    ''' Deletes the single row matching all five key columns of the entity. A key with no matching
    ''' row deletes nothing and raises no error here.
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As GSM01010DTO)
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcCon As String = ""
        loConn = loDb.GetConnection(lcCon)
        Dim loEx As New R_Exception
        Dim llRtn As Boolean
        lcQuery = ""
        Try

            lcQuery = String.Format("DELETE FROM [dbo].[GSM_TRANSACTION_NUMBER] WHERE CPROPERTY_ID = '" + EscapeSql(poEntity.CPROPERTY_ID) + "' AND CTRANSACTION_CODE = '" + EscapeSql(poEntity.cTransactionCode) + "' AND CCYEAR = '" + EscapeSql(poEntity.cYear) + "' AND CPERIOD_NO = '" + EscapeSql(poEntity.cPeriodNo) + "' AND CDEPT_CODE = '" + EscapeSql(poEntity.cDeptCode) + "'")
            loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub


    ''' <summary>
    ''' Reads one row by the full key with the department name joined in. The left join keeps the
    ''' row when the department is missing, leaving cDeptName null. When no row matches,
    ''' FirstOrDefault returns Nothing.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As GSM01010DTO) As GSM01010DTO
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcCon As String = ""
        Dim loResult As GSM01010DTO

        loConn = loDb.GetConnection(lcCon)
        Try
            lcQuery = String.Format("select A.CPERIOD_NO As cPeriodNo,A.CDEPT_CODE As cDeptCode,A.ILAST_NUMBER As iLastNumber,A.CCYEAR As cYear, B.CDEPT_NAME As cDeptName from GSM_TRANSACTION_NUMBER(NOLOCK) A left Join GSM_DEPARTMENT B (NOLOCK) On A.CDEPT_CODE = B.CDEPT_CODE And A.CPROPERTY_ID = B.CPROPERTY_ID where A.CPROPERTY_ID = '" + EscapeSql(poEntity.CPROPERTY_ID) + "' And A.CTRANSACTION_CODE = '" + EscapeSql(poEntity.cTransactionCode) + "' And A.CDEPT_CODE = '" + EscapeSql(poEntity.cDeptCode) + "' And A.CCYEAR = '" + EscapeSql(poEntity.cYear) + "' And CPERIOD_NO = '" + EscapeSql(poEntity.cPeriodNo) + "'")
            loResult = loDb.SqlExecObjectQuery(Of GSM01010DTO)(lcQuery, loConn, True).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' Looks for an existing row with the same key before writing. Edit mode needs one and any
    ''' other mode needs none. Either failure adds resource error PS011, closes the connection and
    ''' leaves the Try, so no write runs before the error is thrown.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As GSM01010DTO, ByVal poCRUDMode As R_Common.eCRUDMode)

        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcConnString As String = ""
        Dim lcResult As String

        loConn = loDb.GetConnection(lcConnString)
        Try
            With poNewEntity
                lcQuery = String.Format("select CPROPERTY_ID from GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = '" + EscapeSql(.CPROPERTY_ID) + "' AND CTRANSACTION_CODE = '" + EscapeSql(.cTransactionCode) + "' AND CCYEAR = '" + EscapeSql(.cYear) + "' AND CPERIOD_NO = '" + EscapeSql(.cPeriodNo) + "' AND CDEPT_CODE = '" + EscapeSql(.cDeptCode) + "'")
                lcResult = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault()
                If poCRUDMode = eCRUDMode.EditMode Then
                    If lcResult Is Nothing Then
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000BackResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                        loConn.Close()
                        Exit Try
                    Else

                        ' @DATENOW comes from dbo.RFN_GET_DB_TODAY called with cCompanyId, while
                        ' the row key uses CPROPERTY_ID. Only ILAST_NUMBER and the update audit
                        ' columns change; the five key columns are never edited.
                        lcQuery = String.Format(" DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'" + EscapeSql(.cCompanyId) + "') " + "UPDATE [dbo].[GSM_TRANSACTION_NUMBER] SET [ILAST_NUMBER] = " + .iLastNumber.ToString + ",[CUPDATE_BY] = '" + EscapeSql(.cUserId) + "' ,[DUPDATE_DATE] = @DATENOW WHERE CPROPERTY_ID = '" + EscapeSql(.CPROPERTY_ID) + "' AND CTRANSACTION_CODE = '" + EscapeSql(.cTransactionCode) + "' AND CCYEAR = '" + EscapeSql(.cYear) + "' AND CPERIOD_NO = '" + EscapeSql(.cPeriodNo) + "' AND CDEPT_CODE = '" + EscapeSql(.cDeptCode) + "'")
                    End If

                Else
                    If lcResult IsNot Nothing Then
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000BackResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                        loConn.Close()
                        Exit Try
                    Else
                        ' The insert stamps both the create and update audit columns with the same
                        ' @DATENOW and user. iLastNumber is written through ToString rather than
                        ' EscapeSql.
                        lcQuery = String.Format(" DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'" + EscapeSql(.cCompanyId) + "') " + "INSERT INTO [dbo].[GSM_TRANSACTION_NUMBER]([CPROPERTY_ID],[CTRANSACTION_CODE],[CCYEAR],[CPERIOD_NO],[CDEPT_CODE],[ILAST_NUMBER],[CUPDATE_BY],[DUPDATE_DATE],[CCREATE_BY],[DCREATE_DATE] )VALUES('" + EscapeSql(.CPROPERTY_ID) + "','" + EscapeSql(.cTransactionCode) + "','" + EscapeSql(.cYear) + "','" + EscapeSql(.cPeriodNo) + "','" + EscapeSql(.cDeptCode) + "','" + .iLastNumber.ToString + "','" + EscapeSql(.cUserId) + "',@DATENOW,'" + EscapeSql(.cUserId) + "',@DATENOW)")

                    End If
                End If

                ' Runs whichever statement was built above. It is reached only when the existence
                ' check passed, since both failure paths exit the Try first.
                loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Lists every number row of one transaction code for the property, sorted by year, then
    ''' period, then department, with department names where they exist.
    ''' </summary>
    Public Function getDataGridTransNum(ByVal poParam As GSM01010DTO) As List(Of GSM01010DocNumGridDTOnon)

        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        loConn = loDb.GetConnection("")
        Dim loResult As List(Of GSM01010DocNumGridDTOnon)
        Dim loEx As New R_Exception
        Try
            lcQuery = String.Format("select A.CPERIOD_NO As cPeriodNo,A.CDEPT_CODE As cDeptCode,A.ILAST_NUMBER As iLastNumber,A.CCYEAR As cYear, B.CDEPT_NAME As cDeptName from GSM_TRANSACTION_NUMBER A(nolock) LEFT JOIN GSM_DEPARTMENT B(nolock) On A.CDEPT_CODE = B.CDEPT_CODE And A.CPROPERTY_ID = B.CPROPERTY_ID where A.CPROPERTY_ID = '" + EscapeSql(poParam.CPROPERTY_ID) + "' And A.CTRANSACTION_CODE = '" + EscapeSql(poParam.cTransactionCode) + "' ORDER BY A.CCYEAR,A.CPERIOD_NO,A.CDEPT_CODE ASC ")
            loResult = loDb.SqlExecObjectQuery(Of GSM01010DocNumGridDTOnon)(lcQuery, loConn, True)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' A cPeriodMode of "1" lists each period from GSM_PERIOD_DT as the year string followed
    ''' directly by the period number, with no separator. "0" lists years only, from GSM_PERIOD. Any
    ''' other value runs no query, and loResult is returned as Nothing.
    ''' </summary>
    Public Function getCmbPeriodNo(ByVal poParam As GSM01010DTO) As List(Of GSM01010CmbDTO)

        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        loConn = loDb.GetConnection("")
        Dim loEx As New R_Exception
        Dim loResult As List(Of GSM01010CmbDTO)
        Try
            With poParam
                If .cPeriodMode = "1" Then
                    lcQuery = String.Format("select (CCYEAR + CPERIOD_NO) As cCode,(CCYEAR + CPERIOD_NO) As cDesc from GSM_PERIOD_DT WHERE CPROPERTY_ID = '" + EscapeSql(.CPROPERTY_ID) + "' ORDER BY CCYEAR, CPERIOD_NO")
                    loResult = loDb.SqlExecObjectQuery(Of GSM01010CmbDTO)(lcQuery, loConn, True)
                ElseIf .cPeriodMode = "0" Then
                    lcQuery = String.Format("select CCYEAR As cCode,CCYEAR As cDesc from GSM_PERIOD WHERE CPROPERTY_ID = '" + EscapeSql(.CPROPERTY_ID) + "' ORDER BY CCYEAR")
                    loResult = loDb.SqlExecObjectQuery(Of GSM01010CmbDTO)(lcQuery, loConn, True)
                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function


    Public Function getCmbDeptCode(ByVal poParam As GSM01010DTO) As List(Of GSM01010CmbDTO)

        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        loConn = loDb.GetConnection("")

        Dim loEx As New R_Exception

        Dim loResult As List(Of GSM01010CmbDTO)
        Try
            ' The query has no ORDER BY, so departments come back in whatever order the database
            ' returns them.
            lcQuery = String.Format("select CDEPT_CODE As cCode,CDEPT_NAME As cDesc from GSM_DEPARTMENT where CPROPERTY_ID = '" + EscapeSql(poParam.CPROPERTY_ID) + "'")
            loResult = loDb.SqlExecObjectQuery(Of GSM01010CmbDTO)(lcQuery, loConn, True)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult

    End Function

    ''' <summary>
    ''' True when GSM_PERIOD_DT has a row for the year and period. Unlike the list methods, there is
    ''' no Try here, so database errors reach the caller directly rather than through R_Exception.
    ''' </summary>
    Public Function cekPeriodNo(ByVal poParam As GSM01010DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As Boolean = False
        loConn = loDb.GetConnection("")
        lcQuery = String.Format("select * from GSM_PERIOD_DT where CPROPERTY_ID = '" + EscapeSql(poParam.CPROPERTY_ID) + "' And CCYEAR = '" + EscapeSql(poParam.cYear) + "' And CPERIOD_NO = '" + EscapeSql(poParam.cPeriodNo) + "'")
        Dim R = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True).FirstOrDefault()
        If R IsNot Nothing Then
            loRtn = True
        End If

        Return loRtn
    End Function


    ''' <summary>
    ''' Uses the same existence test as cekPeriodNo, against GSM_DEPARTMENT for the property and
    ''' department code.
    ''' </summary>
    Public Function cekDeptMode(ByVal poParam As GSM01010DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As Boolean = False
        loConn = loDb.GetConnection("")
        lcQuery = String.Format("select * from GSM_DEPARTMENT where CPROPERTY_ID = '" + EscapeSql(poParam.CPROPERTY_ID) + "' And CDEPT_CODE = '" + EscapeSql(poParam.cDeptCode) + "'")
        Dim R = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True).FirstOrDefault()
        If R IsNot Nothing Then
            loRtn = True
        End If

        Return loRtn
    End Function

    ''' <summary>
    ''' True when the transaction code exists for the property.
    ''' </summary>
    Public Function cekTransCode(ByVal poParam As GSM01010DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As Boolean = False
        loConn = loDb.GetConnection("")
        ' Existence is judged by whether FirstOrDefault returns an object, so one match or several
        ' both give True.
        lcQuery = String.Format("select * from GSM_TRANSACTION_CODE where CPROPERTY_ID = '" + EscapeSql(poParam.CPROPERTY_ID) + "' And CTRANSACTION_CODE = '" + EscapeSql(poParam.cTransactionCode) + "'")
        Dim R = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True).FirstOrDefault()
        If R IsNot Nothing Then
            loRtn = True
        End If


        Return loRtn
    End Function

    ''' <summary>
    ''' Applies the same quoting rule as the batch class: single quotes are doubled and Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal poValue As Object) As String
        If poValue Is Nothing Then
            Return ""
        End If
        Return poValue.ToString().Replace("'", "''")
    End Function

End Class
