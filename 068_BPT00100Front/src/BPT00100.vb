' Partial form class that derives from R_FormBase and holds the form's controls, binding sources
' and conductors as WithEvents fields, so handlers elsewhere in the class can attach to them. It
' also holds two service endpoint paths, the company, user and language values copied from
' R_GlobalVar, and one BPT00100DTO instance. The constructor runs the base constructor and then
' InitializeComponent. Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BPT00100
    Inherits R_FrontEnd.R_FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents bsGridHeader As System.Windows.Forms.BindingSource
    Friend WithEvents conForm As R_FrontEnd.R_Conductor
    Friend WithEvents bsForm As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbPropertyDetail As System.Windows.Forms.BindingSource
    Friend WithEvents btnLookupTenant As R_FrontEnd.R_LookUp
    Friend WithEvents txtTenant As R_FrontEnd.R_RadTextBox
    Friend WithEvents bsCmbUnit As System.Windows.Forms.BindingSource
    Friend WithEvents bsGridDetail As System.Windows.Forms.BindingSource
    Friend WithEvents conGridDetail As R_FrontEnd.R_ConductorGrid
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents txtFloor As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel33 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtBuilding As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel32 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnLookupUnit As R_FrontEnd.R_LookUp
    Friend WithEvents txtUnit As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnSubmit As R_FrontEnd.R_RadButton
    Friend WithEvents btnRedraft As R_FrontEnd.R_RadButton
    Friend WithEvents txtRealizationStatus As R_FrontEnd.R_RadTextBox
    Friend WithEvents lblRealizationStatus As R_FrontEnd.R_RadLabel

    Private Const cService As String = "BPT00100Service/BPT00100Service.svc"
    Private Const cServiceStreaming As String = "BPT00100Service/BPT00100StreamingService.svc"
    ''' <summary>
    ''' Field initializers run when the form is constructed, so these strings are copied once per
    ''' form and later changes to R_GlobalVar are not seen here.
    ''' </summary>
    Dim gcCompanyId As String = R_FrontEnd.R_GlobalVar.CompId
    Dim gcUserId As String = R_FrontEnd.R_GlobalVar.UserId
    ''' <summary>
    ''' For a UI culture such as en-US this gives "en".
    ''' </summary>
    Dim gcLanguageId As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    Dim glAfterInit As Boolean = False

    ''' <summary>
    ''' Each form instance gets its own DTO object.
    ''' </summary>
    Dim goParam As BPT00100ServiceRef.BPT00100DTO = New BPT00100ServiceRef.BPT00100DTO

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose and when it exists, which avoids a
        ' null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, including finalization.
        MyBase.Dispose(disposing)
    End Sub

End Class
