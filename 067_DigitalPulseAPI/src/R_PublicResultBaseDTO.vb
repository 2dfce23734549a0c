Imports System.Web.Http
Imports System.Data.SqlClient
Imports R_Common
Imports R_Web.API
Imports R_Cryptography
Imports System.ComponentModel.DataAnnotations

Public MustInherit Class R_PublicResultBaseDTO
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' Each result starts with error code "0" until a failure path such as
    ''' ConvertExceptiontoWebApiException replaces it.
    ''' </summary>
    Public Property [error] As R_PublicError = New R_PublicError() With {
        .code = "0",
        .message = ""
    }

End Class
