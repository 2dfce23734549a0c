' Holds two string properties, CCODE and CDESC, with no behavior of its own.
Imports SAM01000Front.SAM01000FrontResources

Public Class CultureDTO

    Public Property CCODE As String
    Public Property CDESC As String

End Class
