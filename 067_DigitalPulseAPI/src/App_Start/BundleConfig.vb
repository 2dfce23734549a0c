Imports System.Web.Optimization

''' <summary>
''' Script and style bundles. The API serves none.
''' </summary>
Public Module BundleConfig
    Public Sub RegisterBundles(ByVal bundles As BundleCollection)
    End Sub
End Module
