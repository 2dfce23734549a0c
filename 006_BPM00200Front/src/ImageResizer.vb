''' <summary>
''' Scales an image file under a size in bytes into a new file, through the project's own
''' BelriVik.R_ImageResizer (which takes the limit in kilobytes).
''' </summary>
Public Class ImageResizer
    Private ReadOnly _Size As Long
    Private ReadOnly _Source As String
    Private ReadOnly _Target As String

    Public Sub New(pnSize As Long, pcSource As String, pcTarget As String)
        _Size = pnSize
        _Source = pcSource
        _Target = pcTarget
    End Sub

    Public Sub ScaleImage()
#Disable Warning BC40000
        BelriVik.R_ImageResizer.R_SingleImageResize(_Source, _Target, _Size \ 1024)
#Enable Warning BC40000
    End Sub
End Class
