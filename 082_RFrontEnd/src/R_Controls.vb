Imports Telerik.WinControls.UI

Public Class R_RadLabel
    Inherits RadLabel

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Private _FontType As R_FontTypeEnumeration.eFontType

    Public Property R_FontType As R_FontTypeEnumeration.eFontType
        Get
            Return _FontType
        End Get
        Set(value As R_FontTypeEnumeration.eFontType)
            _FontType = value
            Font = R_FontTypeEnumeration.R_GetFont(value, Font)
        End Set
    End Property

    Public Property R_ResourceId As String

End Class

Public Class R_RadTextBox
    Inherits RadTextBox

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    ''' <summary>
    ''' R_Conductor._Refresh finds R_EnableADD, R_EnableEDIT, R_EnableOTHER and R_EnableHASDATA by
    ''' name through _Flag, so renaming them breaks it. A control with none of them set is left
    ''' alone. One with only ADD or EDIT set is disabled outside Add and Edit, because neither OTHER
    ''' nor HASDATA can enable it.
    ''' </summary>
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Public Property R_IsSingleByte As Boolean
    Public Property R_UDT As Object

    ''' <summary>A single-byte box refuses characters outside ASCII.</summary>
    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        ' AscW gives the UTF-16 code, so 'A' (65) passes and 'é' (233) is refused. The base call
        ' still runs, and KeyPress handlers then see e.Handled already True.
        If R_IsSingleByte AndAlso AscW(e.KeyChar) > 127 Then e.Handled = True
        MyBase.OnKeyPress(e)
    End Sub
End Class

''' <summary>
''' The button carries all four flags read by R_Conductor._Refresh, so its enabled state can be set
''' for Add, for Edit, for normal mode, and for normal mode only with data.
''' </summary>
Public Class R_RadButton
    Inherits RadButton

    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableOTHER As Boolean
    ''' <summary>
    ''' R_EnableHASDATA enables the button outside Add and Edit only while the conductor's _HasData
    ''' is true: a current record, or rows in the grid for a grid conductor.
    ''' </summary>
    Public Property R_EnableHASDATA As Boolean
    Private _FontType As R_FontTypeEnumeration.eFontType

    Public Property R_FontType As R_FontTypeEnumeration.eFontType
        Get
            Return _FontType
        End Get
        Set(value As R_FontTypeEnumeration.eFontType)
            _FontType = value
            Font = R_FontTypeEnumeration.R_GetFont(value, Font)
        End Set
    End Property

    Public Property R_ResourceId As String
    Public Property R_DescriptionId As String

End Class

''' <summary>
''' It has no R_EnableHASDATA, so outside Add and Edit only R_EnableOTHER can enable it.
''' </summary>
Public Class R_RadCheckBox
    Inherits RadCheckBox

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Public Property R_EnableOTHER As Boolean
    Private _FontType As R_FontTypeEnumeration.eFontType

    Public Property R_FontType As R_FontTypeEnumeration.eFontType
        Get
            Return _FontType
        End Get
        Set(value As R_FontTypeEnumeration.eFontType)
            _FontType = value
            Font = R_FontTypeEnumeration.R_GetFont(value, Font)
        End Set
    End Property

    Public Property R_ResourceId As String

End Class

Public Class R_RadRadioButton
    Inherits RadRadioButton

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Private _FontType As R_FontTypeEnumeration.eFontType

    Public Property R_FontType As R_FontTypeEnumeration.eFontType
        Get
            Return _FontType
        End Get
        Set(value As R_FontTypeEnumeration.eFontType)
            _FontType = value
            Font = R_FontTypeEnumeration.R_GetFont(value, Font)
        End Set
    End Property

    Public Property R_ResourceId As String

End Class

Public Class R_RadDropDownList
    Inherits RadDropDownList

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Public Property R_EnableOTHER As Boolean
    Private _FontType As R_FontTypeEnumeration.eFontType

    Public Property R_FontType As R_FontTypeEnumeration.eFontType
        Get
            Return _FontType
        End Get
        Set(value As R_FontTypeEnumeration.eFontType)
            _FontType = value
            Font = R_FontTypeEnumeration.R_GetFont(value, Font)
        End Set
    End Property


End Class

Public Class R_RadCheckedDropDownList
    Inherits RadCheckedDropDownList

    ''' <summary>The values of the checked items joined by pcSeparator.</summary>
    Public Function R_GetValue(pcSeparator As String) As String
        ' Each checked item's Value passes through Convert.ToString, so Nothing becomes an empty
        ' piece. Values 1 and "B" with ";" give "1;B", and with nothing checked the result is "".
        Return String.Join(pcSeparator, CheckedItems.Select(Function(i) Convert.ToString(i.Value)))
    End Function

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid

End Class

Public Class R_RadSpinEditor
    Inherits RadSpinEditor

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    ''' <summary>
    ''' The property only passes through to RadSpinEditor.ThousandsSeparator, so the designer can
    ''' set it under the R_ name.
    ''' </summary>
    Public Property R_ThousandsSeparator As Boolean
        Get
            Return ThousandsSeparator
        End Get
        Set(value As Boolean)
            ThousandsSeparator = value
        End Set
    End Property

End Class

Public Class R_RadDateTimePicker
    Inherits RadDateTimePicker

    ''' <summary>
    ''' In its own Add, the picker is enabled only if R_EnableADD is set, even when R_EnableEDIT is
    ''' set. The two flags are read separately for each mode.
    ''' </summary>
    Public Property R_EnableEDIT As Boolean

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean

End Class

Public Class R_RadTimePicker
    Inherits RadTimePicker

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub


End Class

Public Class R_RadMaskedEditBox
    Inherits RadMaskedEditBox

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub


    ''' <summary>At most this many digits may be typed.</summary>
    Public Property R_MaximumDigit As Integer

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        ' R_MaximumDigit at 0 or below means no limit. Only digits count, wherever they stand:
        ' with a limit of 4 and Text "12-34", a fifth digit is refused while non-digits still
        ' pass.
        If R_MaximumDigit > 0 AndAlso Char.IsDigit(e.KeyChar) AndAlso Text.Count(AddressOf Char.IsDigit) >= R_MaximumDigit Then e.Handled = True
        MyBase.OnKeyPress(e)
    End Sub
End Class

Public Class R_RadGroupBox
    Inherits RadGroupBox

    ''' <summary>
    ''' This is its only R_Enable flag. Within _Refresh, a box with it set is enabled in its
    ''' conductor's own Edit. In its own Add it is disabled, since the missing R_EnableADD reads as
    ''' False. Outside Add and Edit it is disabled too.
    ''' </summary>
    Public Property R_EnableEDIT As Boolean

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Private _FontType As R_FontTypeEnumeration.eFontType

    Public Property R_FontType As R_FontTypeEnumeration.eFontType
        Get
            Return _FontType
        End Get
        Set(value As R_FontTypeEnumeration.eFontType)
            _FontType = value
            Font = R_FontTypeEnumeration.R_GetFont(value, Font)
        End Set
    End Property

    Public Property R_ResourceId As String

End Class

Public Class R_RadPanel
    Inherits RadPanel

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    ''' <summary>
    ''' _BorderStyle keeps the R_ value as set, because the mapping to the base BorderStyle can't be
    ''' reversed: every value other than Flat and BorderFixed maps to Fixed3D.
    ''' </summary>
    Private _BorderStyle As R_eBorderStyle

    Public Property R_BorderStyle As R_eBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(value As R_eBorderStyle)
            _BorderStyle = value
            ' Flat gives no border, BorderFixed a single line, and any other value Fixed3D.
            BorderStyle = If(value = R_eBorderStyle.Flat, BorderStyle.None, If(value = R_eBorderStyle.BorderFixed, BorderStyle.FixedSingle, BorderStyle.Fixed3D))
        End Set
    End Property

End Class

Public Class R_RadPageView
    Inherits RadPageView

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid

End Class

Public Class R_RadTreeView
    Inherits RadTreeView

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    ''' <summary>
    ''' With only R_EnableOTHER, the tree is enabled outside Add and Edit when the conductor and its
    ''' relatives aren't busy. Its own Add or Edit disables it. A relative's Add or Edit refreshes
    ''' it without plOwnMode, which leaves it as it was.
    ''' </summary>
    Public Property R_EnableOTHER As Boolean

End Class

Public Class R_RadListView
    Inherits RadListView

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid

End Class

''' <summary>
''' The bar has no conductor or R_Enable properties, so R_Conductor._Refresh never changes its
''' enabled state.
''' </summary>
Public Class R_RadProgressBar
    Inherits RadProgressBar

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub


End Class
