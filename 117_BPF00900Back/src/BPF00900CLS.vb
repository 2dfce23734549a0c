Imports R_BackEnd
Imports R_Common

''' <summary>
''' Checks of the approval popup BPF00900: whether a user is an approver of the activity
''' (GSX_ACTAPPV_USER) and a user of the company, and the company's active date.
''' </summary>
Public Class BPF00900CLS
    ''' <summary>
    ''' Number of approver rows of the user for the company and approval code; 0 when not an approver.
    ''' </summary>
    Public Function captainValidate(poParam As BPF00900DTO) As Integer
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim lnRtn As Integer

        Try
            lnRtn = loDb.SqlExecObjectQuery(Of BPF00900DTO)("SELECT CAPPROVAL_USER FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = {0} AND CAPPROVAL_CODE = {1} AND CAPPROVAL_USER = {2}",
                                                           loDb.GetConnection(), True, poParam.cCompanyId, poParam.cActionCode, poParam.cUserId).Count
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return lnRtn
    End Function

    Public Sub userValidate(poParam As BPF00900DTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()

        Try
            If loDb.SqlExecObjectQuery(Of BPF00900DTO)("SELECT CUSER_ID AS cUserId FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = {0} AND CUSER_ID = {1}",
                                                      loDb.GetConnection(), True, poParam.cCompanyId, poParam.cUserId).Count = 0 Then
                loEx.Add(New R_Error("BPF00900", "User " & poParam.cUserId & " is not a user of company " & poParam.cCompanyId))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function RSP_GF_GET_ACTIVE_DATE(poParam As BPF00900DTO) As BPF00900DTO
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()

        Try
            With loDb.SqlExecObjectQuery(Of BPF00900DTO)("EXEC RSP_GF_GET_ACTIVE_DATE {0}", loDb.GetConnection(), True, poParam.cCompanyId).First()
                poParam.CACTIVE_DATE = .CACTIVE_DATE
                poParam.CCLOSED_DATE = .CCLOSED_DATE
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return poParam
    End Function
End Class
