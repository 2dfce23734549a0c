Imports System.Configuration
Imports System.Diagnostics
Imports System.IO
Imports System.Net.Http
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Xml.Linq
Imports MySqlConnector
Imports Newtonsoft.Json.Linq

''' <summary>
''' Starts bin/WebApiHost.exe in its own application domain and bin/PushEndpoint.exe, each program on
''' its own configuration with the database of the setting DB_NAME; adds the test property TSTAPI
''' with its public client credentials.
''' </summary>
Public Class ApiFixture
    Implements IDisposable

    ''' <summary>
    ''' The tests send this id and secret to the public token route, and the constructor stores the
    ''' same pair on the TSTAPI property row.
    ''' </summary>
    Public Const CLIENT_ID As String = "tstclient"
    Public Const CLIENT_SECRET As String = "dHN0c2VjcmV0"
    ''' <summary>
    ''' The folder the test assembly was loaded from; the programs, their .config files and the push
    ''' folder are all resolved from here.
    ''' </summary>
    Public Shared ReadOnly Bin As String = Path.GetDirectoryName(GetType(ApiFixture).Assembly.Location)
    ''' <summary>
    ''' The database name goes into every connection string, both the fixture's own and the
    ''' programs' config copies, so tests and programs share one database.
    ''' </summary>
    Public Shared ReadOnly DbName As String = ConfigurationManager.AppSettings("DB_NAME")
    Public ReadOnly BaseAddress As Uri
    Public ReadOnly PushFolder As String
    Private ReadOnly _Endpoint As Process
    Private ReadOnly _Host As AppDomain
    Private ReadOnly _Http As New HttpClient()

    ''' <summary>
    ''' Cleanup runs first so that rows left by a run that never reached Dispose cannot clash with
    ''' the TSTAPI insert below.
    ''' </summary>
    Public Sub New()
        Cleanup()
        Execute("INSERT INTO BPM_PROPERTY (CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, LENABLE_EFORM, CCLIENT_ID, CSECRET_KEY) " &
                "VALUES ('RCD', 'TSTAPI', 'Test', 1, @ID, @SECRET)", "@ID", CLIENT_ID, "@SECRET", CLIENT_SECRET)

        Dim lcConfig = ProgramConfig("WebApiHost.exe")
        ' Post resolves its paths against this address, and the wait loop below connects to its
        ' host and port.
        BaseAddress = New Uri(Setting(lcConfig, "R_WebApiHostBaseAddress"))
        _Host = NewDomain("WebApiHost.exe", lcConfig)
        ' ExecuteAssembly blocks until the host's entry point returns, so it runs on a background
        ' thread; the unload exception is caught because Dispose unloads the domain while the host
        ' is still running.
        Dim loHost As New Thread(Sub()
                                     Try
                                         _Host.ExecuteAssembly(Path.Combine(Bin, "WebApiHost.exe"))
                                     Catch ex As AppDomainUnloadedException
                                     End Try
                                 End Sub) With {.IsBackground = True}
        loHost.Start()
        ' Retries a TCP connect up to 120 times, 500 ms apart, which is about 60 seconds; the
        ' first connect that succeeds is closed at once and ends the wait.
        For i As Integer = 1 To 120
            Try
                Using loClient As New TcpClient(BaseAddress.Host, BaseAddress.Port)
                End Using
                Exit For
            Catch ex As SocketException
                Thread.Sleep(500)
            End Try
        Next

        Dim lcEndpointConfig = Path.Combine(Bin, "PushEndpoint.exe.config")
        ' The configured folder is combined with Bin, so a relative value resolves under bin/.
        PushFolder = Path.Combine(Bin, Setting(lcEndpointConfig, "PushEndpointFolder"))
        ' notifications an earlier run saved would be counted again
        If Directory.Exists(PushFolder) Then Directory.Delete(PushFolder, True)
        _Endpoint = Process.Start(New ProcessStartInfo("mono", "PushEndpoint.exe") With {
            .WorkingDirectory = Bin, .UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the endpoint writes its first line of output, so no test posts before the
        ' endpoint has printed it.
        _Endpoint.StandardOutput.ReadLine()
    End Sub

    Public Shared Function Setting(pcConfig As String, pcKey As String) As String
        ' Searches every add element in the file, not only appSettings; First throws when no key
        ' matches.
        Return XDocument.Load(pcConfig).Descendants("add").First(Function(x) CStr(x.Attribute("key")) = pcKey).Attribute("value").Value
    End Function

    ''' <summary>
    ''' A copy of bin/[exe].config on the test database, with the given text replaced.
    ''' </summary>
    Public Shared Function ProgramConfig(pcExe As String, ParamArray pcReplace() As String) As String
        ' The replacements come in pairs, old then new; with an odd count the last item is
        ' ignored, e.g. ("a","b","c") runs only i = 0.
        Dim lcText = File.ReadAllText(Path.Combine(Bin, pcExe & ".config")).Replace("Database=BIMASAKTI;", "Database=" & DbName & ";")
        For i As Integer = 0 To pcReplace.Length - 2 Step 2
            lcText = lcText.Replace(pcReplace(i), pcReplace(i + 1))
        Next
        ' A GUID name lets several copies of one program's config exist side by side.
        Dim lcPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & "." & pcExe & ".config")
        File.WriteAllText(lcPath, lcText)
        Return lcPath
    End Function

    ''' <summary>
    ''' Runs the program to its end as a process on the given configuration file: a copy of the
    ''' program beside that file, its assemblies found in bin/.
    ''' </summary>
    Public Shared Sub Run(pcExe As String, pcConfig As String)
        ' A fresh folder per run puts the copied config beside the copied program, where mono
        ' looks for it, without touching bin/.
        Dim lcDir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(lcDir)
        File.Copy(Path.Combine(Bin, pcExe), Path.Combine(lcDir, pcExe))
        File.Copy(pcConfig, Path.Combine(lcDir, pcExe & ".config"))
        Dim loInfo As New ProcessStartInfo("mono", pcExe) With {.WorkingDirectory = lcDir, .UseShellExecute = False}
        ' MONO_PATH lets the lone copy load its referenced assemblies from bin/.
        loInfo.EnvironmentVariables("MONO_PATH") = Bin
        ' Waits at most two minutes; the folder is deleted afterwards whether or not the program
        ' has exited.
        Process.Start(loInfo).WaitForExit(120000)
        Directory.Delete(lcDir, True)
    End Sub

    Private Shared Function NewDomain(pcExe As String, pcConfig As String) As AppDomain
        ' The domain loads assemblies from bin/ but reads settings from the temporary copy, which
        ' points at the test database.
        Return AppDomain.CreateDomain(pcExe, Nothing, New AppDomainSetup With {.ApplicationBase = Bin, .ConfigurationFile = pcConfig})
    End Function

    ''' <summary>
    ''' POSTs the object as JSON; returns the HTTP status and the JSON reply.
    ''' </summary>
    Public Function Post(pcPath As String, poBody As Object) As Tuple(Of Integer, JObject)
        ' Blocks on the async call; a failing status is returned to the caller, not thrown, and
        ' JObject.Parse throws if the reply body is not a JSON object.
        Dim loResponse = _Http.PostAsync(New Uri(BaseAddress, pcPath),
            New StringContent(JObject.FromObject(poBody).ToString(), Encoding.UTF8, "application/json")).Result
        Return Tuple.Create(CInt(loResponse.StatusCode), JObject.Parse(loResponse.Content.ReadAsStringAsync().Result))
    End Function

    Private Shared Sub Cleanup()
        ' Removes every row the tests create, found by the TSTAPI id or a TSTAPI reference prefix;
        ' it runs both before setup and in Dispose.
        Execute("DELETE FROM BPM_PROPERTY WHERE CPROPERTY_ID = 'TSTAPI'; DELETE FROM BPM_TENANT WHERE CTENANT_ID = 'TSTAPI';" &
                "DELETE FROM GSM_MOBILE_NOTIFICATION WHERE CREF_NO LIKE 'TSTAPI%';" &
                "DELETE FROM GSM_MOBILE_NOTIFICATION_RECIPIENT WHERE CREF_NO LIKE 'TSTAPI%'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the endpoint first, then unloads the host's domain, then deletes the test rows.
        If Not _Endpoint.HasExited Then _Endpoint.Kill()
        AppDomain.Unload(_Host)
        Cleanup()
    End Sub

    Private Shared Function Command(pcQuery As String, poPar() As Object) As MySqlCommand
        ' The password comes from DB_PASSWORD when that variable is set.
        Dim loConn As New MySqlConnection("Server=127.0.0.1;Database=" & DbName & ";User ID=bimasakti;Password=" &
                                          If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
        Dim loCmd As New MySqlCommand(pcQuery, loConn)
        ' Parameters come as name and value pairs, e.g. ("@ID", CLIENT_ID).
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loCmd.Parameters.AddWithValue(CStr(poPar(i)), poPar(i + 1))
        Next
        ' The connection is opened here, so the caller must dispose it as well as the command.
        loConn.Open()
        Return loCmd
    End Function

    Public Shared Sub Execute(pcQuery As String, ParamArray poPar() As Object)
        Using loCmd As MySqlCommand = Command(pcQuery, poPar)
            loCmd.ExecuteNonQuery()
            ' The Using disposes only the command, so the connection is disposed explicitly.
            loCmd.Connection.Dispose()
        End Using
    End Sub

    Public Shared Function Scalar(pcQuery As String, ParamArray poPar() As Object) As Object
        Using loCmd As MySqlCommand = Command(pcQuery, poPar)
            ' Assigning to the function name keeps the value while the connection is disposed;
            ' when the query returns no rows, the result is Nothing.
            Scalar = loCmd.ExecuteScalar()
            loCmd.Connection.Dispose()
        End Using
    End Function
End Class
