Imports System.Web.Http

''' <summary>
''' Routes and filters of the API: attribute routes (api/PublicTokenManagement/...), the
''' convention route api/{controller}/{id} (POST api/Login), the token check on every action
''' that does not override it, and the JSON error reply for an exception.
''' </summary>
Public Module WebApiConfig
    Public Sub Register(ByVal config As HttpConfiguration)
        config.MapHttpAttributeRoutes()
        config.Routes.MapHttpRoute("DefaultApi", "api/{controller}/{id}", New With {.id = RouteParameter.Optional})
        config.Filters.Add(New R_PublicAuthorizationAttribute())
        config.Filters.Add(New R_PublicExceptionAttribute())
    End Sub
End Module
