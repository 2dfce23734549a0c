' Sets up the web application once at start: it builds the default token generator parameters,
' stores them in application state under R_PublicTokenConstant.APPLICATION_TOKEN_PARAMETER_NAME,
' where PublicTokenManagementController reads them, and then registers areas, Web API
' configuration, filters, routes and bundles.
Imports System.Web
Imports System.Web.Mvc
Imports System.Web.Optimization
Imports System.Web.Routing
Imports R_Web.API
Imports System.Web.Http
Imports System.Web.Configuration


Public Class WebApiApplication
    Inherits System.Web.HttpApplication

    Sub Application_Start()
        Dim lcSecretCode As String = WebConfigurationManager.AppSettings("TokenSecretCode")
        ' Without the setting, the built-in secret is used.
        If String.IsNullOrEmpty(lcSecretCode) Then
            lcSecretCode = "YOUR_SECRET_CODE"
        End If
        Dim loRegParam As New R_WebAPIUtility.R_TokenGeneratorParameter
        With loRegParam
            ' ExpiredMode, ExpiredValue 1 and one minute of tolerance are the three values the
            ' public token action copies into each token it issues.
            .ExpiredMode = R_WebAPIUtility.R_ExpiredMode.FromModuleSetting
            .ExpiredValue = 1
            .ExpiredToleranceValueInMinutes = 1
            .SecretCode = lcSecretCode
            .TokenAudience = "mobile"
            .TokenIssuer = "tokenissuer.example"
        End With
        Application.Add(R_PublicTokenConstant.APPLICATION_TOKEN_PARAMETER_NAME, loRegParam)

        AreaRegistration.RegisterAllAreas()
        GlobalConfiguration.Configure(AddressOf WebApiConfig.Register)
        FilterConfig.RegisterGlobalFilters(GlobalFilters.Filters)
        RouteConfig.RegisterRoutes(RouteTable.Routes)
        BundleConfig.RegisterBundles(BundleTable.Bundles)
    End Sub
End Class
