Imports System.Web.Mvc

''' <summary>
''' MVC filters. The API has no MVC controller; its filters are Web API filters (WebApiConfig).
''' </summary>
Public Module FilterConfig
    Public Sub RegisterGlobalFilters(ByVal filters As GlobalFilterCollection)
    End Sub
End Module
