Imports System.Diagnostics
Imports System.IO
Imports System.Reflection

''' <summary>
''' Starts bin/ServiceHost.exe for a test project and returns once its services are open: as itself, or
''' as a copy named pcName on its own address, so that it meets no other test's host; the client's
''' service address is then pointed at the copy.
''' </summary>
Public Module TestHost
    Public Function StartHost(pcBin As String, Optional pcName As String = "ServiceHost", Optional pcBaseAddress As String = Nothing) As Process
        If pcBaseAddress IsNot Nothing Then
            File.Copy(Path.Combine(pcBin, "ServiceHost.exe"), Path.Combine(pcBin, pcName & ".exe"), True)
            File.WriteAllText(Path.Combine(pcBin, pcName & ".exe.config"), File.ReadAllText(Path.Combine(pcBin, "ServiceHost.exe.config")).Replace("127.0.0.1:8090/", pcBaseAddress))
            GetType(R_Common.R_WCFUtility).GetField("_DefaultServiceUrl", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, "http://" & pcBaseAddress)
        End If
        Dim loProcess As Process = Process.Start(New ProcessStartInfo("mono", pcName & ".exe") With {
            .WorkingDirectory = pcBin, .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim lcLine As String
        Do
            lcLine = loProcess.StandardOutput.ReadLine()
        Loop Until lcLine Is Nothing OrElse lcLine.Contains(" services at ")
        If lcLine Is Nothing Then Throw New InvalidOperationException("ServiceHost stopped before opening its services")
        Return loProcess
    End Function
End Module
