''' <summary>
''' Holds property, admin and password strings together as one admin sign-in parameter object.
''' </summary>
Public Class AdminLoginPar
    Public Property CPROPERTY_ID As String
    Public Property CADMIN_ID As String
    Public Property CPASSWORD As String
End Class
