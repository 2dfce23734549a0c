' Partial Windows form for BPT00400, built on R_FormBase, that declares designer-created controls,
' disposes them, and keeps per-form session values and a service DTO. The constructor must run
' InitializeComponent before the controls are used.
Imports R_Common
Imports R_FrontEnd
Imports BPT00400Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BPT00400
    Inherits R_FrontEnd.R_FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only when designer components were added, and it is released only
        ' on an explicit dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case so that its own cleanup still runs.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents dtpWorkSchTimeTo As R_FrontEnd.R_RadTimePicker
    Friend WithEvents R_RadLabel14 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtFloor As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel16 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtBuilding As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel15 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnLookupUnit As R_FrontEnd.R_LookUp
    Friend WithEvents txtUnit As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnRedraft As R_FrontEnd.R_RadButton
    Friend WithEvents btnSubmit As R_FrontEnd.R_RadButton
    Friend WithEvents txtRealizationStatus As R_FrontEnd.R_RadTextBox
    Friend WithEvents lblRealizationStatus As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadTextBox1 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel17 As R_FrontEnd.R_RadLabel

    ''' <summary>
    ''' Relative paths for the regular and the streaming service endpoints.
    ''' </summary>
    Private Const cService As String = "BPT00400Service/BPT00400Service.svc"
    Private Const cServiceStreaming As String = "BPT00400Service/BPT00400StreamingService.svc"
    ''' <summary>
    ''' These initializers copy the session values once when the form is constructed, so later
    ''' changes to R_GlobalVar are not seen.
    ''' </summary>
    Private gcCompanyId As String = R_GlobalVar.CompId
    Private gcUserId As String = R_GlobalVar.UserId
    Private gcLanguageId As String = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    Private glAfterInit As Boolean = False
    Private goParam As New BPT00400ServiceRef.BPT00400DTO

    Sub New()
        InitializeComponent()
    End Sub
End Class
