Imports Telerik.WinControls.UI
Imports Telerik.WinForms.Documents.Model
Imports Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx

Public Class R_RadMessageBox
    ''' <summary>The answer to the last box: a grid reads its screen's own delete question by it.</summary>
    Friend Shared _Answer As DialogResult

    ''' <summary>
    ''' Records the answer in the shared _Answer before returning it. Code that did not show the box
    ''' can read the choice there until the next Show call, or until _Answer is set directly.
    ''' </summary>
    Public Shared Function Show(pcText As String, Optional pcCaption As String = "", Optional peButtons As MessageBoxButtons = MessageBoxButtons.OK) As DialogResult
        _Answer = Telerik.WinControls.RadMessageBox.Show(pcText, pcCaption, peButtons)
        Return _Answer
    End Function
End Class

''' <summary>An error provider whose marks are cleared when its conductor leaves add or edit.</summary>
Public Class R_ErrorProvider
    Inherits ErrorProvider
    Private _Conductor As R_Conductor

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        MyBase.New(poContainer)
    End Sub

    Public Property R_ConductorSource As R_Conductor
        Get
            Return _Conductor
        End Get
        Set(value As R_Conductor)
            ' The conductor is given this provider through its _ErrorProvider. Setting Nothing
            ' clears only this side, and a previous conductor keeps its reference.
            _Conductor = value
            If value IsNot Nothing Then value._ErrorProvider = Me
        End Set
    End Property
End Class

''' <summary>A rich text editor that takes and gives its document as DOCX bytes.</summary>
Public Class R_RadRichTextEditor
    Inherits RadRichTextEditor
    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid

    Public Property R_ReadOnly As Boolean
        Get
            Return [ReadOnly]
        End Get
        Set(value As Boolean)
            [ReadOnly] = value
        End Set
    End Property

    Public Sub R_SetDocument(poData As Byte())
        ' A Nothing array gives a new empty document; any other array is read as DOCX by
        ' DocxFormatProvider.Import.
        Document = If(poData Is Nothing, New RadDocument(), New DocxFormatProvider().Import(poData))
    End Sub

    ''' <summary>
    ''' Returns the live RadDocument itself; no export to bytes happens here.
    ''' </summary>
    Public Function R_GetDocument() As RadDocument
        Return Document
    End Function
End Class

''' <summary>The window of a docked (predefined) form.</summary>
Public Class R_DocumentWindow
    Inherits RadForm
    ''' <summary>
    ''' The hosted form, handed back to its R_DockParent when this window closes.
    ''' </summary>
    Friend ReadOnly _Form As R_FormBase

    ''' <summary>
    ''' TopLevel must be False before the form can be added to Controls, since WinForms refuses a
    ''' top-level form as a child control. The window takes the form's size, and takes its Text as
    ''' title when pcTitle is empty.
    ''' </summary>
    Friend Sub New(poForm As R_FormBase, pcTitle As String)
        _Form = poForm
        Text = If(String.IsNullOrEmpty(pcTitle), poForm.Text, pcTitle)
        Size = poForm.Size
        poForm.TopLevel = False
        poForm.FormBorderStyle = FormBorderStyle.None
        poForm.Dock = DockStyle.Fill
        Controls.Add(poForm)
        poForm.Show()
    End Sub

    Public Property R_EnableDock As Boolean
        Get
            Return Enabled
        End Get
        Set(value As Boolean)
            Enabled = value
        End Set
    End Property

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        MyBase.OnFormClosed(e)
        ' The form goes back to its dock parent only after the base close handling; with no
        ' R_DockParent nothing is called.
        _Form.R_DockParent?._ReturnFromPredefined(_Form)
    End Sub
End Class

''' <summary>
''' A form docked beside a program form and fed from its conductor: made by
''' R_InstantiateDock when the program opens, refreshed with R_PassParameter's parameter
''' each time the conductor shows another record.
''' </summary>
Public Class R_PredefinedDock
    Inherits Component
    Public Event R_InstantiateDock(ByRef poTargetForm As R_FormBase)
    Public Event R_PassParameter(ByRef poParameter As Object)
    Public Event R_AccessPredefined(ByRef pcAccessPredefined As String)

    Public Property R_DockIndex As Integer
    Public Property R_HeaderTitle As String
    Public Property R_CopyAccess As Boolean
    Public Property R_EnableHASDATA As Boolean
    Private _Conductor As R_Conductor
    ''' <summary>
    ''' Set only by _Open; until then _Refresh does nothing.
    ''' </summary>
    Private _Window As R_DocumentWindow

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
        Get
            Return _Conductor
        End Get
        Set(value As R_Conductor)
            _Conductor = value
            ' Each assignment adds this dock to the conductor's _Docks, so assigning the same
            ' conductor twice lists it twice.
            If value IsNot Nothing Then value._Docks.Add(Me)
        End Set
    End Property

    Public Property R_ConductorGridSource As R_ConductorGrid
        Get
            ' Nothing when the conductor is a plain R_Conductor rather than an R_ConductorGrid.
            Return TryCast(_Conductor, R_ConductorGrid)
        End Get
        Set(value As R_ConductorGrid)
            ' Nothing is ignored, so this setter never clears the conductor.
            If value IsNot Nothing Then R_ConductorSource = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters. Access starts as the owner's when R_CopyAccess is set, or empty
    ''' otherwise. R_InstantiateDock must supply a form, or nothing is opened. R_AccessPredefined
    ''' may then change the access. The form gets its first parameter, and the owner becomes the
    ''' dock parent of both forms. The window is stored at R_DockIndex in the owner's
    ''' R_DockCollection and shown owned by the owner.
    ''' </summary>
    Friend Sub _Open(poOwner As R_FormBase)
        Dim loForm As R_FormBase = Nothing
        Dim lcAccess As String = If(R_CopyAccess, poOwner._Access, "")
        RaiseEvent R_InstantiateDock(loForm)
        If loForm Is Nothing Then Exit Sub
        RaiseEvent R_AccessPredefined(lcAccess)
        loForm._Access = lcAccess
        loForm._Parameter = _Parameter()
        loForm.R_DockParent = poOwner
        poOwner.R_DockParent = poOwner
        _Window = New R_DocumentWindow(loForm, R_HeaderTitle)
        poOwner.R_DockCollection(R_DockIndex) = _Window
        _Window.Show(poOwner)
    End Sub

    Friend Sub _Refresh(plHasData As Boolean, plNewRecord As Boolean)
        If _Window Is Nothing Then Exit Sub
        ' With R_EnableHASDATA the window is enabled only while there is data. For example,
        ' R_EnableHASDATA True and plHasData False disable it. Without R_EnableHASDATA it is
        ' always enabled.
        _Window.R_EnableDock = Not R_EnableHASDATA OrElse plHasData
        ' Only a newly shown record re-initialises the form, and it gets a fresh parameter from
        ' R_PassParameter.
        If plNewRecord Then _Window._Form._Reinit(_Parameter())
    End Sub

    Private Function _Parameter() As Object
        Dim loPar As Object = Nothing
        ' Handlers set the parameter ByRef; with no handler the result stays Nothing.
        RaiseEvent R_PassParameter(loPar)
        Return loPar
    End Function
End Class
