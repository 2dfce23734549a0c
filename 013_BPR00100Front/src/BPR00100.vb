' Keeps the form's shared state: two service paths, a Crystal report helper whose events the form
' can handle, session values read from the global settings when the form is created, and working
' string fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Const cServiceStreaming As String = "BPR00100Service/BPR00100StreamingService.svc"
    Private Const cService As String = "BPR00100Service/BPR00100Service.svc"

    Private WithEvents CLS As R_FrontEnd.CrystalClass = New R_FrontEnd.CrystalClass

    ''' <summary>
    ''' These three values are read from R_GlobalVar when the form is created, so later changes to
    ''' the globals do not reach this form.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    Dim VAR_CREFERENCE_NO As String = ""

    Dim GCTRXSTATUS As String = ""
    Dim GCREALSTATUS As String = ""
    Dim GCEFORMTYPE As String = ""
    Dim GCUNIT As String = ""
    Dim GCTRANSCODE As String = ""
    Dim GCUNITID As String = ""
    Dim GCTENANTID As String = ""
    Dim GCTENANTIDSELECTEDEFORM As String = ""
    Dim GCPATH As String = ""
    ''' <summary>
    ''' Unlike the fields above, these three start as Nothing rather than an empty string.
    ''' </summary>
    Dim GCPATHTEMP As String
    Dim gcFileName As String
    Dim gcProgramId As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed whether or not components exist.
        MyBase.Dispose(disposing)
    End Sub

End Class
