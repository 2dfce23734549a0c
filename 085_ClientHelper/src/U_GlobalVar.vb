Imports System.ServiceModel
Imports R_FrontEnd

''' <summary>
''' The signed-in session's values that the screens read beside R_GlobalVar: the company's name
''' and the client's report and logo paths (appSettings ReportFilePath, CompanyLogoFilePath).
''' As R_IGlobalVarInitiator it checks a user's password, e.g. an approver's in GST01100.
''' </summary>
Public Class U_GlobalVar
    Implements R_IGlobalVarInitiator

    Public Shared Property CompanyName As String = ""
    Public Shared Property DTO As New U_GlobalVarDTO

    ''' <summary>
    ''' True when the service accepts the password; False when it refuses the user or password.
    ''' </summary>
    Public Function Get_LoginValidation(poSecurityParameter As R_SecurityPolicyParameterDTO, pcCompId As String, pcUserId As String, pcPassword As String) As Boolean Implements R_IGlobalVarInitiator.Get_LoginValidation
        Dim loSvc As R_SecurityPolicyServiceClient = R_SecurityPolicyServiceClient.R_GetClient()

        Try
            loSvc.R_Channel.Svc_R_LoginValidation(poSecurityParameter, pcCompId, pcUserId, pcPassword)
            Return True
        Catch ex As FaultException(Of R_ServiceExceptions)
            Return False
        Finally
            loSvc.Abort()
        End Try
    End Function
End Class

''' <summary>The client's paths, from its configuration file; the report folder, like R_GlobalVar.TemporaryPath, is in the program's folder.</summary>
Public Class U_GlobalVarDTO
    Public Property cReportFilePath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(ConfigurationManager.AppSettings("ReportFilePath"), ""))
    Public Property cCompanyLogoFilePath As String = If(ConfigurationManager.AppSettings("CompanyLogoFilePath"), "")
End Class
