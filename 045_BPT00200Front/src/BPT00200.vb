' Declares part of a Windows Forms screen on the framework's form base, with controls for
' building, floor and unit entry, a unit lookup, submit and redraft buttons, and a realization
' status box. Field initializers read company, user and language from the global session values
' when the form is created, before the constructor runs InitializeComponent. Two relative paths
' name a regular and a streaming service endpoint, and a False flag and a new DTO hold per-form
' state. Dispose releases the designer components before the base disposal.
Imports BPT00200Common
Imports R_Common
Imports R_FrontEnd
Imports BPT00200Front.BPT00200ServiceRef

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BPT00200
    Inherits R_FrontEnd.R_FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents R_RadLabel24 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel23 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel22 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel21 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel20 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel19 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel18 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel17 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel16 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel15 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel14 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnLookupUnit As R_FrontEnd.R_LookUp
    Friend WithEvents txtUnit As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtFloor As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel33 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtBuilding As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel32 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnRedraft As R_FrontEnd.R_RadButton
    Friend WithEvents btnSubmit As R_FrontEnd.R_RadButton
    Friend WithEvents txtRealizationStatus As R_FrontEnd.R_RadTextBox
    Friend WithEvents lblRealizationStatus As R_FrontEnd.R_RadLabel

    Private Const cService As String = "BPT00200Service/BPT00200Service.svc",
        cServiceStreaming As String = "BPT00200Service/BPT00200StreamingService.svc"

    ''' <summary>
    ''' These are read once per form instance, so an open form keeps its values if the globals
    ''' change later; TwoLetterISOLanguageName turns a culture such as en-US into "en".
    ''' </summary>
    Private gcCompanyId As String = R_FrontEnd.R_GlobalVar.CompId,
            gcUserId As String = R_FrontEnd.R_GlobalVar.UserId,
            gcLanguageId As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

    Private glAfterInit As Boolean = False

    Private goParam As New BPT00200ServiceRef.BPT00200DTO

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' With disposing False the call comes from finalization, where managed components must not
        ' be touched, and the null check covers a form that has no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class disposes last, after this form's own components.
        MyBase.Dispose(disposing)
    End Sub

End Class
