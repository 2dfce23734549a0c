' Exposes per-request context values such as user, company, program, culture and chunk size as
' shared properties backed by ThreadStatic fields, so each thread sees only the values set on that
' thread. The Friend fields can be written only from within this assembly, while other callers
' read them; CULTURE_MENU alone also has a public setter. The two flags below are instead re-read
' from application settings on every access.
Imports System.Web
Imports System.Configuration

Public Class R_BackGlobalVar

#Region " --------------------------- R_BackGlobaVar ---------------------------  "

    'Declare private Global value here

    <ThreadStatic()> Friend Shared _USER_ID As String

    <ThreadStatic()> Friend Shared _COMPANY_ID As String

    <ThreadStatic()> Friend Shared _PROGRAM_ID As String

    <ThreadStatic()> Friend Shared _AUTO_INCREMENT_IsAutoIncrement As Boolean
    <ThreadStatic()> Friend Shared _AUTO_INCREMENT_KeyGUID As String

    <ThreadStatic()> Friend Shared _CULTURE_MENU As String

    <ThreadStatic()> Friend Shared _CHUNK_SIZE As Integer


    ''' <summary>
    ''' On a ThreadStatic field the initializer runs only on the thread that runs the shared
    ''' constructor; other threads start with the Boolean default, which is also False.
    ''' </summary>
    <ThreadStatic()> Friend Shared _ISMULTI_TENANT As Boolean = False
    <ThreadStatic()> Friend Shared _FORCE_LOGOUT As Boolean = False


    ' Declare public global var here
    Public Shared ReadOnly Property USER_ID As String
        Get
            Return _USER_ID
        End Get
    End Property

    Public Shared ReadOnly Property COMPANY_ID As String
        Get
            Return _COMPANY_ID
        End Get
    End Property

    Public Shared ReadOnly Property PROGRAM_ID As String
        Get
            Return _PROGRAM_ID
        End Get
    End Property

    Public Shared ReadOnly Property AUTO_INCREMENT_IsAutoIncrement As Boolean
        Get
            Return _AUTO_INCREMENT_IsAutoIncrement
        End Get
    End Property

    Public Shared ReadOnly Property AUTO_INCREMENT_KeyGUID As String
        Get
            Return _AUTO_INCREMENT_KeyGUID
        End Get
    End Property

    Public Shared Property CULTURE_MENU As String
        Get
            Return _CULTURE_MENU
        End Get
        Set(ByVal Value As String)
            _CULTURE_MENU = Value
        End Set
    End Property

    Public Shared ReadOnly Property CHUNK_SIZE As Integer
        Get
            Return _CHUNK_SIZE
        End Get
    End Property
    Public Shared ReadOnly Property REPORT_FILEPATH As String
        Get
            ' String.Join puts a backslash between the parts, so with a physical path of D:\app\
            ' the result is D:\app\bin\Report.
            Return String.Join("\", Hosting.HostingEnvironment.ApplicationPhysicalPath + "bin", "Report")
        End Get
    End Property

    Public Shared ReadOnly Property ISMULTI_TENANT As Boolean
        Get
            Try
                ' A setting that fails to convert raises an exception that is swallowed, and the
                ' field keeps its previous value for this thread.
                _ISMULTI_TENANT = CType(ConfigurationManager.AppSettings("R_IsMultiTenant"), Boolean)
            Catch ex As Exception

            End Try

            Return _ISMULTI_TENANT
        End Get
    End Property

    Public Shared ReadOnly Property FORCE_LOGOUT As Boolean
        Get
            Try
                _FORCE_LOGOUT = CType(ConfigurationManager.AppSettings("R_WithForceLogout"), Boolean)
            Catch ex As Exception

            End Try

            Return _FORCE_LOGOUT
        End Get
    End Property

#End Region

End Class
