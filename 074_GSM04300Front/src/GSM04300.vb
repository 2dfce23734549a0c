' Declares the designer-side part of a form built on R_FormBase: its labels, masked edit boxes,
' text boxes, popups, drop-down, check box and error provider, plus form-level state kept in
' fields. Two constants give relative service paths for a regular and a streaming service. Fields
' hold a default photo path, a per-instance temp file path, flags, a currency string, a combo box
' list and a copy DTO. The constructor runs InitializeComponent, and Dispose releases the designer
' container before the base form.
Imports R_FrontEnd
Imports R_Common
Imports GSM04300Common
Imports System.ServiceModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GSM04300
    Inherits R_FrontEnd.R_FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents R_RadLabel44 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadMaskedEditBox17 As R_FrontEnd.R_RadMaskedEditBox
    Friend WithEvents R_RadLabel43 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel42 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadMaskedEditBox16 As R_FrontEnd.R_RadMaskedEditBox
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents R_RadLabel48 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel47 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadMaskedEditBox19 As R_FrontEnd.R_RadMaskedEditBox
    Friend WithEvents R_RadMaskedEditBox18 As R_FrontEnd.R_RadMaskedEditBox
    Friend WithEvents R_RadLabel46 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel45 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel66 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel65 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel64 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel63 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel62 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel61 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel60 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel59 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel58 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel57 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel56 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel55 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel54 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel53 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel52 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel51 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel50 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel49 As R_FrontEnd.R_RadLabel
    ''' <summary>
    ''' Binding source named for the combo box; the form's other code is what fills and binds it.
    ''' </summary>
    Friend WithEvents bsComboBox As System.Windows.Forms.BindingSource
    Friend WithEvents btnPopupPRMaster As R_FrontEnd.R_PopUp
    Friend WithEvents btnPopupSRMaster As R_FrontEnd.R_PopUp
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbPrchseUnit As R_FrontEnd.R_RadDropDownList
    Friend WithEvents panelButton As R_FrontEnd.R_RadPanel
    Friend WithEvents cbTaxable As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadTextBox1 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel67 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel68 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadTextBox2 As R_FrontEnd.R_RadTextBox

#Region " Constanta "
    ''' <summary>
    ''' Both paths are relative, ending in .svc, and share the GSM04300Service root folder.
    ''' </summary>
    Const cStreamingService As String = "GSM04300Service/GSM04300StreamingService/GSM04300StreamingService.svc"
    Const cRegularService As String = "GSM04300Service/GSM04300RegularService/GSM04300RegularService.svc"
#End Region

    ''' <summary>
    ''' Built from the executable's folder once, when the instance's field initializers run.
    ''' </summary>
    Dim loPath As String = My.Application.Info.DirectoryPath & "\Image\no_photo_male.jpg"
    ''' <summary>
    ''' A new GUID per form instance keeps two open forms of the same user from sharing one temp
    ''' file name; the name carries no extension.
    ''' </summary>
    Dim lcTempFilePhoto As String = System.IO.Path.Combine(R_FrontEnd.R_GlobalVar.TemporaryPath, R_FrontEnd.R_GlobalVar.UserId & "_" & Guid.NewGuid.ToString())
    ''' <summary>
    ''' Starts as Nothing until code assigns it.
    ''' </summary>
    Dim lcTempFilePhotoExt As String

#Region " Local Variable "
    Dim VAR_ENABLE As Boolean = False
    Dim Var_enableCost As Boolean = False
    Dim Var_Currency As String = ""
    Dim loCMB As New List(Of GSM04300ComboBoxDTO) 'List untuk menampung data combo box
    Dim CopyTo As New GSM04300RegularServiceRef.GSM04300CopyDTO
    Dim VAR_iCheckJournal As Integer = 0
#End Region

    ''' <summary>
    ''' Field initializers above, including the GUID temp path, have already run before
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no designer component needed a container, so the check
        ' prevents a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called whether or not disposing is True, so the base form always runs its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
