Imports System.Net

''' <summary>
''' Brings the application's files up to date from the update server. The info file there (INI)
''' lists each file in section [Files] as name=version; a file is fetched when the local copy is
''' missing or the local info file lists an older version. The info file is stored last, so an
''' interrupted update is fetched again.
''' </summary>
Public Class R_Download
    Public Const C_FILES As String = "Files"

    ''' <summary>Told before each file is fetched: its number (from 1), the number of files to fetch and its name.</summary>
    Public Delegate Sub R_DownloadProgress(piFile As Integer, piFileCount As Integer, pcFileName As String)

    Public Shared Sub DownloadMainFile(poProgress As R_DownloadProgress, pcRemoteUrl As String, pcInfoFileName As String, pcAppPath As String)
        Dim lcBase As String = If(pcRemoteUrl.EndsWith("/"), pcRemoteUrl, pcRemoteUrl & "/")
        Dim lcLocalInfo As String = Path.Combine(pcAppPath, pcInfoFileName)
        Dim lcRemoteInfo As String = Path.GetTempFileName()
        Dim loToFetch As List(Of String)

        Directory.CreateDirectory(pcAppPath)
        Using loClient As New WebClient
            loClient.DownloadFile(lcBase & pcInfoFileName, lcRemoteInfo)
            Dim loRemote As New R_IniFile(lcRemoteInfo)
            Dim loLocal As New R_IniFile(lcLocalInfo)
            loToFetch = loRemote.GetKeys(C_FILES).Where(Function(x) Not File.Exists(Path.Combine(pcAppPath, x)) OrElse
                                                            _IsNewer(loRemote.GetValue(C_FILES, x), loLocal.GetValue(C_FILES, x))).ToList()
            For i As Integer = 0 To loToFetch.Count - 1
                poProgress?.Invoke(i + 1, loToFetch.Count, loToFetch(i))
                Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(pcAppPath, loToFetch(i))))
                loClient.DownloadFile(lcBase & loToFetch(i).Replace("\"c, "/"c), Path.Combine(pcAppPath, loToFetch(i)))
            Next
        End Using
        File.Copy(lcRemoteInfo, lcLocalInfo, True)
        File.Delete(lcRemoteInfo)
    End Sub

    ''' <summary>Versions compare as numbers (1.10 is newer than 1.9); others as text.</summary>
    Private Shared Function _IsNewer(pcRemote As String, pcLocal As String) As Boolean
        Dim loRemote As Version = Nothing, loLocal As Version = Nothing
        If Version.TryParse(pcRemote, loRemote) AndAlso Version.TryParse(pcLocal, loLocal) Then Return loRemote > loLocal
        Return String.CompareOrdinal(pcRemote, pcLocal) > 0
    End Function
End Class
