Imports System.Data.Common
Imports R_Common

''' <summary>
''' Back class of R_LicenseActivationService: checks the company's activation row (GST_ACTIVATION)
''' and licence row (GST_LICENSE). A company with no row, or an activation past its expiry date and
''' grace days, is refused: IsSuccess stays False and ERROR_CODE / ERROR_DESC say why.
''' </summary>
Public Class R_LicenseActivationBack

    Public Function fCheckActivation(ByVal poParameter As R_LicenseActivationDTO) As R_LicenseActivationResult
        Dim loResult As New R_LicenseActivationResult With {.PRODUCT_CODE = CStr(poParameter.CAPPLICATION_ID)}
        Dim loRow As DataRow = _GetCompanyRow("SELECT CACTIVATION_CODE, CEXPIRED_DATE, NGRACE_DAYS FROM GST_ACTIVATION WHERE CCOMPANY_ID = @CCOMPANY_ID", poParameter)

        If loRow Is Nothing Then
            _Refuse(loResult, "01", "Activation not found")
        ElseIf loRow("CEXPIRED_DATE").ToString().Trim() < Date.Today.AddDays(-CInt(If(IsDBNull(loRow("NGRACE_DAYS")), 0, loRow("NGRACE_DAYS")))).ToString("yyyyMMdd") Then
            ' CEXPIRED_DATE is yyyyMMdd; the activation holds until that date plus the grace days.
            _Refuse(loResult, "02", "Activation expired")
        Else
            loResult.SERIAL_NO = loRow("CACTIVATION_CODE").ToString().Trim()
            loResult.IsSuccess = True
        End If

        Return loResult
    End Function

    Public Function fCheckLicense(ByVal poParameter As R_LicenseActivationDTO) As R_LicenseActivationResult
        Dim loResult As New R_LicenseActivationResult With {.PRODUCT_CODE = CStr(poParameter.CAPPLICATION_ID)}
        Dim loRow As DataRow = _GetCompanyRow("SELECT CLICENSE_CODE FROM GST_LICENSE WHERE CCOMPANY_ID = @CCOMPANY_ID", poParameter)

        If loRow Is Nothing Then
            _Refuse(loResult, "01", "License not found")
        Else
            loResult.SERIAL_NO = loRow("CLICENSE_CODE").ToString().Trim()
            loResult.IsSuccess = True
        End If

        Return loResult
    End Function

    Private Shared Sub _Refuse(ByVal poResult As R_LicenseActivationResult, ByVal pcCode As String, ByVal pcDescription As String)
        poResult.IsSuccess = False
        poResult.ERROR_CODE = pcCode
        poResult.ERROR_DESC = pcDescription
        poResult.Exception = pcDescription
    End Sub

    ''' <summary>
    ''' The first row of the query for the company in poParameter, or Nothing.
    ''' </summary>
    Private Shared Function _GetCompanyRow(ByVal pcQuery As String, ByVal poParameter As R_LicenseActivationDTO) As DataRow
        Dim loEx As New R_Exception()
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand
        Dim loPar As DbParameter
        Dim loTable As DataTable = Nothing

        Try
            loCmd = loDb.GetCommand()
            loCmd.CommandText = pcQuery
            loPar = loDb.GetParameter()
            loPar.ParameterName = "@CCOMPANY_ID"
            loPar.DbType = DbType.String
            loPar.Value = If(poParameter.CCOMPANY_ID, DBNull.Value)
            loCmd.Parameters.Add(loPar)

            loTable = loDb.SqlExecQuery(loDb.GetConnection(), loCmd, True)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return If(loTable.Rows.Count > 0, loTable.Rows(0), Nothing)
    End Function

End Class
