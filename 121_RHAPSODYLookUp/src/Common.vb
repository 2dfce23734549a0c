Imports System.Globalization

''' <summary>The forms of setStringFromDateTime: the server's yyyyMMdd text, or the user's short date or time.</summary>
Public Enum DateTimeFormat
    YYYYMMDD_WO_Symbol
    DISPLAYFORMAT
    DISPLAYTIME
End Enum

''' <summary>Dates between the screens and the server, which keeps them as text (yyyyMMdd, with a time HH:mm:ss when it has one).</summary>
Public Module Common
    Private ReadOnly _ParseFormats As String() = {"yyyyMMdd HH:mm:ss.fff", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm", "yyyyMMdd", "HH:mm:ss", "HH:mm",
                                                  "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"}

    Public Function setStringFromDateTime(pdDate As Date?, Optional peFormat As DateTimeFormat = DateTimeFormat.YYYYMMDD_WO_Symbol) As String
        If Not pdDate.HasValue Then Return ""
        If peFormat = DateTimeFormat.YYYYMMDD_WO_Symbol Then Return pdDate.Value.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        Return pdDate.Value.ToString(If(peFormat = DateTimeFormat.DISPLAYTIME, "t", "d"))
    End Function

    ''' <summary>The date in server text; blank or unreadable text gives Nothing.</summary>
    Public Function setDateTimeFromString(pcDate As String) As Date?
        Dim ldDate As Date
        If String.IsNullOrWhiteSpace(pcDate) Then Return Nothing
        If Date.TryParseExact(pcDate.Trim, _ParseFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, ldDate) Then Return ldDate
        Return Nothing
    End Function

    ''' <summary>Server date text as the user's short date; other text stays as it is.</summary>
    Public Function setDisplayDateTime(pcDate As String) As String
        Dim ldDate As Date? = setDateTimeFromString(pcDate)
        Return If(ldDate.HasValue, ldDate.Value.ToShortDateString(), pcDate)
    End Function
End Module
