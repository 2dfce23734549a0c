Imports System.Globalization

''' <summary>
''' The session of the signed-in user. Each value that the services read is also put in the
''' internal context, which R_ServiceContextMessageInspector sends with every call.
''' </summary>
Public Class R_GlobalVar
    ''' <summary>
    ''' These are Shared, so every form and service client in the application domain reads one
    ''' session; only the property setters copy values into R_Context.
    ''' </summary>
    Private Shared _CompId As String = ""
    Private Shared _UserId As String = ""
    Private Shared _PrgId As String = ""
    ''' <summary>
    ''' The current cultures are taken when the class is initialized, but CULTURE and the format
    ''' keys reach the context only when CultureUI and CultureFormat are assigned.
    ''' </summary>
    Private Shared _CultureUI As CultureInfo = CultureInfo.CurrentUICulture
    Private Shared _CultureFormat As CultureInfo = CultureInfo.CurrentCulture

    Public Shared Property CompId As String
        Get
            Return _CompId
        End Get
        Set(value As String)
            _CompId = value
            R_Context._SetInternalContext("COMPANY_ID", value)
        End Set
    End Property

    Public Shared Property UserId As String
        Get
            Return _UserId
        End Get
        Set(value As String)
            _UserId = value
            ' USER_NAME gets the same value as USER_ID, and COMPUTER_ID gets the machine name, so
            ' setting the user also stamps the machine.
            R_Context._SetInternalContext("USER_ID", value)
            R_Context._SetInternalContext("USER_NAME", value)
            R_Context._SetInternalContext("COMPUTER_ID", Environment.MachineName)
        End Set
    End Property

    ''' <summary>The program now running; R_FormBase sets it when a program form opens.</summary>
    Public Shared Property PrgId As String
        Get
            Return _PrgId
        End Get
        Set(value As String)
            ' R_FormBase assigns the form type's name here when a form opens with neither an owner
            ' nor a dock parent.
            _PrgId = value
            R_Context._SetInternalContext("PROGRAM_ID", value)
        End Set
    End Property

    Public Shared Property CultureUI As CultureInfo
        Get
            Return _CultureUI
        End Get
        Set(value As CultureInfo)
            _CultureUI = value
            ' The culture's name is sent, for example "en-US".
            R_Context._SetInternalContext("CULTURE", value.Name)
        End Set
    End Property

    ''' <summary>Date and number formats; the server parses dates with the same patterns.</summary>
    Public Shared Property CultureFormat As CultureInfo
        Get
            Return _CultureFormat
        End Get
        Set(value As CultureInfo)
            _CultureFormat = value
            With value
                ' Only the decimal separator and four date and time patterns are sent; en-US, for
                ' example, gives "." and a short date of "M/d/yyyy".
                R_Context._SetInternalContext("CULTURE_FORMAT_DecimalSeparator", .NumberFormat.NumberDecimalSeparator)
                R_Context._SetInternalContext("CULTURE_FORMAT_LongDate", .DateTimeFormat.LongDatePattern)
                R_Context._SetInternalContext("CULTURE_FORMAT_ShortDate", .DateTimeFormat.ShortDatePattern)
                R_Context._SetInternalContext("CULTURE_FORMAT_LongTime", .DateTimeFormat.LongTimePattern)
                R_Context._SetInternalContext("CULTURE_FORMAT_ShortTime", .DateTimeFormat.ShortTimePattern)
            End With
        End Set
    End Property

    ''' <summary>
    ''' The properties from here on are plain storage and are not put in the context.
    ''' </summary>
    Public Shared Property GsLanguageCulture As String = ""
    Public Shared Property EncryptKey As String = ""
    Public Shared Property TemporaryPath As String = IO.Path.GetTempPath()
    Public Shared Property SecurityParameter As New R_SecurityPolicyParameterDTO
    Public Shared Property LicenseMode As String = ""
    Public Shared Property LicenseNumber As Integer
End Class

''' <summary>Implemented by the program that signs the user in.</summary>
Public Interface R_IGlobalVarInitiator
    ''' <summary>
    ''' Given the security policy and the company, user and password entered, the implementer
    ''' answers with a Boolean.
    ''' </summary>
    Function Get_LoginValidation(poSecurityParameter As R_SecurityPolicyParameterDTO, pcCompId As String, pcUserId As String, pcPassword As String) As Boolean
End Interface
