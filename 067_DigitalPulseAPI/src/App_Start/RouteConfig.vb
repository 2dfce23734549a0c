Imports System.Web.Routing

''' <summary>
''' Page routes. The API serves no pages; its routes are Web API routes (WebApiConfig).
''' </summary>
Public Module RouteConfig
    Public Sub RegisterRoutes(ByVal routes As RouteCollection)
    End Sub
End Module
