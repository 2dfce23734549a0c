Imports System.Web
Imports R_Common
Imports System.Linq
Imports TokenManagementBack

Public Class UtilityClass
    ''' <summary>
    ''' Reads the CompanyId and UserId request headers, trimmed; a missing header makes GetValues
    ''' throw, and that error is collected and passed to ThrowExceptionIfErrors instead of being
    ''' returned.
    ''' </summary>
    Public Shared Function GetWebAPIHeaderKey() As HeaderKey
        Dim loex As New R_Exception
        Dim loRtn As HeaderKey

        Try
            loRtn = New HeaderKey

            ' First takes only the first value when a header is sent more than once.
            loRtn.CCOMPANY_ID = HttpContext.Current.Request.Headers.GetValues("CompanyId").First.Trim()
            loRtn.CUSER_ID = HttpContext.Current.Request.Headers.GetValues("UserId").First.Trim()

        Catch ex As Exception
            loex.Add(ex)
        End Try

        loex.ThrowExceptionIfErrors()

        Return loRtn
    End Function

    ''' <summary>
    ''' Works like GetWebAPIHeaderKey for the public headers, storing the CCUSTOMER_ID header in
    ''' CUSER_ID.
    ''' </summary>
    Public Shared Function GetPublicWebAPIHeaderKey() As PublicHeaderKey
        Dim loex As New R_Exception
        Dim loRtn As PublicHeaderKey

        Try
            loRtn = New PublicHeaderKey

            loRtn.CCLIENT_ID = HttpContext.Current.Request.Headers.GetValues("CLIENT_ID").First.Trim()
            loRtn.CUSER_ID = HttpContext.Current.Request.Headers.GetValues("CCUSTOMER_ID").First.Trim()

        Catch ex As Exception
            loex.Add(ex)
        End Try

        loex.ThrowExceptionIfErrors()

        Return loRtn
    End Function


    ''' <summary>
    ''' Blank parameters skip their check; others must match the header after trimming and
    ''' lower-casing, so " ABC " matches abc. A mismatch is recorded as code 02 and passed to
    ''' ThrowExceptionIfErrors; otherwise True is returned.
    ''' </summary>
    Public Shared Function CheckWebAPIHeaderKeyParameter(pcCompanyId As String, pcUserId As String) As Boolean
        Const lcSourceCode As String = "02"

        Dim loEx As New R_Exception
        Dim llRtn As Boolean
        Dim loHeaderKey As HeaderKey

        Try
            llRtn = False

            loHeaderKey = GetWebAPIHeaderKey()

            If Not (String.IsNullOrWhiteSpace(pcCompanyId)) AndAlso
                Not (pcCompanyId.Trim.ToLower.Equals(loHeaderKey.CCOMPANY_ID.Trim.ToLower)) Then
                loEx.Add(lcSourceCode, "Token not valid")
                Exit Try
            End If

            If Not (String.IsNullOrWhiteSpace(pcUserId)) AndAlso
                Not (pcUserId.Trim.ToLower.Equals(loHeaderKey.CUSER_ID.Trim.ToLower)) Then
                loEx.Add(lcSourceCode, "Token not valid")
                Exit Try
            End If

            loHeaderKey = Nothing
            llRtn = True

        Catch ex As Exception
            llRtn = False
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return llRtn
    End Function

    ''' <summary>
    ''' Unlike CheckWebAPIHeaderKeyParameter, the company id is compared with the CCUSTOMER_ID that
    ''' PublicGetAPIInfoByClientId returns for the client, not with a header.
    ''' </summary>
    Public Shared Function CheckPublicWebAPIHeaderKeyParameter(pcCompanyId As String, pcUserId As String) As Boolean
        Const lcSourceCode As String = "02"

        Dim loEx As New R_Exception
        Dim loToken As TokenManagementCls = New TokenManagementCls
        Dim llRtn As Boolean
        Dim loHeaderKey As PublicHeaderKey
        Try
            llRtn = False

            loHeaderKey = GetPublicWebAPIHeaderKey()
            Dim loRtn As PublicAPIInfoResultDTO = loToken.PublicGetAPIInfoByClientId(loHeaderKey.CCLIENT_ID, loHeaderKey.CUSER_ID)

            ' Both checks use code 02 with the message Token not valid, so callers cannot tell
            ' which one failed.
            If Not (String.IsNullOrWhiteSpace(pcCompanyId)) AndAlso
                Not (pcCompanyId.Trim.ToLower.Equals(loRtn.CCUSTOMER_ID.Trim.ToLower)) Then
                loEx.Add(lcSourceCode, "Token not valid")
                Exit Try
            End If

            ' The user check compares against CUSER_ID, which holds the CCUSTOMER_ID header value.
            With loHeaderKey
                If Not (String.IsNullOrWhiteSpace(pcUserId)) AndAlso
                    Not (pcUserId.Trim.ToLower.Equals(.CUSER_ID.Trim.ToLower)) Then
                    loEx.Add(lcSourceCode, "Token not valid")
                    Exit Try
                End If
            End With

            loHeaderKey = Nothing
            llRtn = True

        Catch ex As Exception
            llRtn = False
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return llRtn
    End Function
End Class
