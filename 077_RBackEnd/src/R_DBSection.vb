Imports System.Configuration

''' <summary>
''' The section SollaniaSectionGroup/R_DBSection that R_Db reads: CommandTimeout in seconds and one
''' R_DBConfigs entry per connection name, for example
''' &lt;add Name="R_DefaultConnectionString" ConnectionString="...;Password=&lt;encrypted&gt;"
''' KeywordForPassword="Password" ProviderName="..."/&gt;.
''' </summary>
Public Class R_DBSection
    Inherits ConfigurationSection

    <ConfigurationProperty("CommandTimeout", DefaultValue:=600)>
    Public ReadOnly Property CommandTimeout As Integer
        Get
            Return CInt(Me("CommandTimeout"))
        End Get
    End Property

    <ConfigurationProperty("R_DBConfigs")>
    Public ReadOnly Property R_DBConfigs As R_DBConfigCollection
        Get
            Return CType(Me("R_DBConfigs"), R_DBConfigCollection)
        End Get
    End Property
End Class

Public Class R_DBConfigCollection
    Inherits ConfigurationElementCollection

    ''' <summary>
    ''' Nothing when no entry has this name.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal pcName As String) As R_DBConfig
        Get
            Return CType(BaseGet(pcName), R_DBConfig)
        End Get
    End Property

    Protected Overrides Function CreateNewElement() As ConfigurationElement
        Return New R_DBConfig()
    End Function

    Protected Overrides Function GetElementKey(ByVal element As ConfigurationElement) As Object
        Return CType(element, R_DBConfig).Name
    End Function
End Class

Public Class R_DBConfig
    Inherits ConfigurationElement

    <ConfigurationProperty("Name", IsRequired:=True, IsKey:=True)>
    Public ReadOnly Property Name As String
        Get
            Return CStr(Me("Name"))
        End Get
    End Property

    ''' <summary>
    ''' Holds the password encrypted with R_Utility.Encrypt; R_Db decrypts it.
    ''' </summary>
    <ConfigurationProperty("ConnectionString", IsRequired:=True)>
    Public ReadOnly Property ConnectionString As String
        Get
            Return CStr(Me("ConnectionString"))
        End Get
    End Property

    <ConfigurationProperty("KeywordForPassword", DefaultValue:="Password")>
    Public ReadOnly Property KeywordForPassword As String
        Get
            Return CStr(Me("KeywordForPassword"))
        End Get
    End Property

    ''' <summary>
    ''' The invariant name under system.data/DbProviderFactories.
    ''' </summary>
    <ConfigurationProperty("ProviderName", IsRequired:=True)>
    Public ReadOnly Property ProviderName As String
        Get
            Return CStr(Me("ProviderName"))
        End Get
    End Property
End Class
