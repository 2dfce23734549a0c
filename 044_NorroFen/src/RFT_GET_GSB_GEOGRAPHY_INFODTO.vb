' Serializable data holder with no logic, made of four String properties and the Boolean LACTIVE.
Imports System.Runtime.CompilerServices

<Serializable()> _
Public Class RFT_GET_GSB_GEOGRAPHY_INFODTO
    Public Property CCODE As String
    Public Property CPARENT_CODE As String
    Public Property CNAME As String
    Public Property LACTIVE As Boolean
    Public Property CREF_CODE As String
End Class
