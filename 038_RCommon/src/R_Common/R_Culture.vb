' Maps eCulture values to two-letter culture identifiers and CultureInfo objects and back again,
' and lists the enum's members as name/value pairs for selection.
Namespace R_Common
Public Class R_Culture

    ''' <summary>
    ''' Any value other than the three handled ones falls back to "en".
    ''' </summary>
    Public Shared Function R_GetCultureId(peCulture As eCulture) As String
        Dim lcCultureId As String = "en"

        Select Case peCulture
            Case eCulture.English
                lcCultureId = "en"
            Case eCulture.Indonesian
                lcCultureId = "id"
            Case eCulture.Japan
                lcCultureId = "ja"
        End Select

        Return lcCultureId
    End Function

    Public Shared Function R_GetCulture(peCulture As eCulture) As System.Globalization.CultureInfo
        Return New System.Globalization.CultureInfo(R_GetCultureId(peCulture))
    End Function

    ''' <summary>
    ''' Each pair's Name is the member name and its Value is the member's integer value written as
    ''' text.
    ''' </summary>
    Public Shared Function R_GetAvailableCultures() As R_NameValue()
        Dim laStrCulture = [Enum].GetNames(GetType(eCulture))
        Dim loRtn = From X In laStrCulture
                    Select New R_NameValue With {
                        .Value = CInt([Enum].Parse(GetType(eCulture), X)).ToString(),
                        .Name = X
                    }
        Return loRtn.ToArray
    End Function

    ''' <summary>
    ''' Matching is exact and case-sensitive, so "EN" or "en-US" returns English only through the
    ''' default, and an unknown identifier never raises an error.
    ''' </summary>
    Public Shared Function R_GetCultureEnum(pcCultureId As String) As eCulture
        Dim leResult As eCulture = eCulture.English

        Select Case pcCultureId
            Case "en"
                leResult = eCulture.English
            Case "id"
                leResult = eCulture.Indonesian
            Case "ja"
                leResult = eCulture.Japan
        End Select

        Return leResult
    End Function

End Class
End Namespace
