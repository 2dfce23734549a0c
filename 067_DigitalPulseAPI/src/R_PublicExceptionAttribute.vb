Imports System.Web.Http.Filters
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net
Imports R_Common

Public Class R_PublicExceptionAttribute
    Inherits ExceptionFilterAttribute
    ''' <summary>
    ''' When context is present, turns an unhandled action exception into a 500 response carrying
    ''' the converted error as JSON.
    ''' </summary>
    Public Overrides Sub OnException(context As HttpActionExecutedContext)

        If context IsNot Nothing Then
            context.Response = New HttpResponseMessage(HttpStatusCode.InternalServerError) With {
               .Content = New ObjectContent(Of R_PublicExceptionResultDTO)(ConvertExceptiontoWebApiException(context.Exception),
                                               New JsonMediaTypeFormatter()),
                .ReasonPhrase = "Exception"
            }
        End If

        MyBase.OnException(context)

    End Sub

    ''' <summary>
    ''' Also used by the authorization filter; data is set to a new empty object in every case.
    ''' </summary>
    Public Shared Function ConvertExceptiontoWebApiException(ex As Exception) As R_PublicExceptionResultDTO
        Dim lr As R_PublicExceptionResultDTO = New R_PublicExceptionResultDTO()

        If TypeOf (ex) Is R_Exception Then
            ' Only the first entry of the error list is kept; an empty list leaves error as
            ' Nothing.
            lr.error = CType(ex, R_Exception).ErrorList.Select(Function(x) New R_PublicError() With {.code = x.ErrNo, .message = x.ErrDescp}).FirstOrDefault
        Else
            ' Other exceptions get code N/A and their own message.
            lr.error = New R_PublicError() With {.code = "N/A", .message = ex.Message}
        End If

        lr.data = New Object()

        Return lr
    End Function

End Class

Public Class R_PublicExceptionResultDTO
    Inherits R_PublicResultBaseDTO

    ''' <summary>
    ''' A new result therefore starts with a non-null data as well as the base default error.
    ''' </summary>
    Public Sub New()
        data = New Object
    End Sub

    Private _data As Object
    Public Property data As Object
        Get
            Return _data
        End Get
        Set(value As Object)
            _data = value
        End Set
    End Property

End Class
