''' <summary>
''' An INI file read into sections of key=value lines; ';' and '#' start comments, and names
''' compare without case.
''' </summary>
Public Class R_IniFile
    Private ReadOnly _Sections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>Reads pcPath; a missing file gives an empty INI.</summary>
    Public Sub New(pcPath As String)
        Dim loSection As Dictionary(Of String, String) = Nothing
        If Not File.Exists(pcPath) Then Exit Sub
        For Each lcLine As String In File.ReadAllLines(pcPath).Select(Function(x) x.Trim())
            If lcLine = "" OrElse lcLine.StartsWith(";") OrElse lcLine.StartsWith("#") Then Continue For
            If lcLine.StartsWith("[") AndAlso lcLine.EndsWith("]") Then
                loSection = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                _Sections(lcLine.Substring(1, lcLine.Length - 2).Trim()) = loSection
            ElseIf loSection IsNot Nothing AndAlso lcLine.Contains("=") Then
                loSection(lcLine.Substring(0, lcLine.IndexOf("="c)).Trim()) = lcLine.Substring(lcLine.IndexOf("="c) + 1).Trim()
            End If
        Next
    End Sub

    ''' <summary>The keys of a section in file order; none when it is missing.</summary>
    Public Function GetKeys(pcSection As String) As List(Of String)
        Return If(_Sections.ContainsKey(pcSection), _Sections(pcSection).Keys.ToList(), New List(Of String))
    End Function

    ''' <summary>The value of a key, or "" when the section or key is missing.</summary>
    Public Function GetValue(pcSection As String, pcKey As String) As String
        Dim lcValue As String = ""
        If _Sections.ContainsKey(pcSection) AndAlso _Sections(pcSection).TryGetValue(pcKey, lcValue) Then Return lcValue
        Return ""
    End Function
End Class
