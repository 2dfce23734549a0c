Imports R_Cryptography

Friend Class R_PublicTokenConstant
    Private Shared _PUBLIC_SECRET_CODE As [Object] = If(System.Web.Configuration.WebConfigurationManager.AppSettings("PublicTokenSecretCode"), "YOUR_PUBLIC_SECRET_CODE")
    Private Shared _PUBLIC_TOKEN_ISSUER As [Object] = "http://platform.example"
    Private Shared _PUBLIC_TOKEN_AUDIENCE As [Object] = "http://platform.example"
    Private Shared _APPLICATION_TOKEN_PARAMETER_NAME As [Object] = "R_PUBLIC_TOKEN_PARAMETER"
    ''' <summary>
    ''' Default Public token secret code
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property PUBLIC_SECRET_CODE() As [Object]
        Get
            Return _PUBLIC_SECRET_CODE
        End Get
    End Property
    ''' <summary>
    ''' Default value for issuers
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property PUBLIC_TOKEN_ISSUER() As [Object]
        Get
            Return _PUBLIC_TOKEN_ISSUER
        End Get
    End Property
    ''' <summary>
    ''' Default value for Audience
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property PUBLIC_TOKEN_AUDIENCE() As [Object]
        Get
            Return _PUBLIC_TOKEN_AUDIENCE
        End Get
    End Property
    ''' <summary>
    ''' Default value for Token Parameter NAme
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property APPLICATION_TOKEN_PARAMETER_NAME() As [Object]
        Get
            Return _APPLICATION_TOKEN_PARAMETER_NAME
        End Get
    End Property

End Class
