Imports Telerik.WinControls.UI

Public Class R_GridViewTextBoxColumn
    Inherits GridViewTextBoxColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Public Property R_UDT As Object
    Public Property R_IsSingleByte As Boolean
End Class

Public Class R_GridViewTextBoxMultilineColumn
    Inherits GridViewTextBoxColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Public Property R_UDT As Object
End Class

Public Class R_GridViewDateTimeColumn
    Inherits GridViewDateTimeColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
    Public Property R_MinDate As Date
End Class

Public Class R_GridViewCheckBoxColumn
    Inherits GridViewCheckBoxColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
End Class

Public Class R_GridViewCheckBoxSelectColumn
    Inherits GridViewCheckBoxColumn
    Public Property R_ResourceId As String
    Public Property R_EnableEDIT As Boolean
End Class

Public Class R_GridViewDecimalColumn
    Inherits GridViewDecimalColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean

    Public Property R_ThousandsSeparator As Boolean
        Get
            Return ThousandsSeparator
        End Get
        Set(value As Boolean)
            ThousandsSeparator = value
        End Set
    End Property
End Class

Public Class R_GridViewComboBoxColumn
    Inherits GridViewComboBoxColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_EnableEDIT As Boolean
End Class

Public Class R_GridViewImageColumn
    Inherits GridViewImageColumn
End Class

Public Class R_GridViewLookUpColumn
    Inherits GridViewTextBoxColumn
    Public Property R_ResourceId As String
    Public Property R_EnableADD As Boolean
    Public Property R_Title As String
End Class

''' <summary>A grid filled row by row from its list, not bound; batch saves hand over its rows.</summary>
Public Class R_RadGridUnbound
    Inherits R_RadGridView

    Friend Overrides Sub _Fill(poList As Object)
        ' The new rows come before the old ones go, so the grid keeps a current row while it is refilled
        Dim lnOld As Integer = Rows.Count
        For Each loItem As Object In CType(poList, IEnumerable)
            ' A grid the designer gave no columns shows the item's properties in their order
            If Columns.Count = 0 Then Columns.AddRange(loItem.GetType().GetProperties().Select(Function(p) New GridViewTextBoxColumn(p.Name)).ToArray())
            Rows.Add(Columns.Select(Function(c) R_FormBase._Prop(loItem, c.FieldName)).ToArray())
        Next
        For lnRow As Integer = 1 To lnOld
            Rows.RemoveAt(0)
        Next
    End Sub

    Friend Overrides ReadOnly Property _BatchData As Object
        Get
            Return Rows
        End Get
    End Property
End Class

''' <summary>A grid whose rows the user may drag to another place.</summary>
Public Class R_RadGridViewDragDrop
    Inherits R_RadGridView
End Class

''' <summary>Moves the current row of R_GridUnbound up or down.</summary>
Public Class R_MoverUnbound
    Inherits RadPanel
    Public Property R_GridUnbound As R_RadGridUnbound

    Public Sub New()
        Dim loUp As New RadButton With {.Text = "▲", .Dock = DockStyle.Top}
        Dim loDown As New RadButton With {.Text = "▼", .Dock = DockStyle.Bottom}
        AddHandler loUp.Click, Sub() _Move(-1)
        AddHandler loDown.Click, Sub() _Move(1)
        Controls.Add(loUp)
        Controls.Add(loDown)
    End Sub

    Private Sub _Move(pnStep As Integer)
        If R_GridUnbound?.CurrentRow Is Nothing Then Exit Sub
        Dim lnFrom As Integer = R_GridUnbound.CurrentRow.Index
        Dim lnTo As Integer = lnFrom + pnStep
        If lnTo < 0 OrElse lnTo >= R_GridUnbound.Rows.Count Then Exit Sub
        R_GridUnbound.Rows.Move(lnFrom, lnTo)
        R_GridUnbound.CurrentRow = R_GridUnbound.Rows(lnTo)
    End Sub
End Class

''' <summary>
''' Moves rows between R_SourceGrid and R_TargetGrid with the buttons placed in it: Add and
''' Remove move the current row, AddAll and RemoveAll move every row.
''' </summary>
Public Class R_MoverUpDown
    Inherits RadPanel
    Public Property R_SourceGrid As R_RadGridView
    Public Property R_TargetGrid As R_RadGridView

    Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        ' The designer names the buttons after adding them: the name is read at the click.
        AddHandler e.Control.Click, AddressOf _Clicked
    End Sub

    ''' <summary>What a button moves, by the end of its name: addall, add, removeall or remove (or Nothing).</summary>
    Private Shared Function _Action(poButton As Control) As String
        Return {"addall", "add", "removeall", "remove"}.FirstOrDefault(Function(x) poButton.Name.ToLower().EndsWith(x))
    End Function

    ''' <summary>A button that the screen gives neither text nor image is captioned with its move: &gt;&gt;, &gt;, &lt;&lt; or &lt;.</summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        For Each loButton As ButtonBase In Controls.OfType(Of ButtonBase)().Where(Function(b) b.Text = "" AndAlso b.Image Is Nothing)
            Select Case _Action(loButton)
                Case "addall" : loButton.Text = ">>"
                Case "add" : loButton.Text = ">"
                Case "removeall" : loButton.Text = "<<"
                Case "remove" : loButton.Text = "<"
            End Select
        Next
    End Sub

    Private Sub _Clicked(sender As Object, e As EventArgs)
        Select Case _Action(CType(sender, Control))
            Case "addall" : _Move(R_SourceGrid, R_TargetGrid, True)
            Case "add" : _Move(R_SourceGrid, R_TargetGrid, False)
            Case "removeall" : _Move(R_TargetGrid, R_SourceGrid, True)
            Case "remove" : _Move(R_TargetGrid, R_SourceGrid, False)
        End Select
    End Sub

    Private Shared Sub _Move(poFrom As R_RadGridView, poTo As R_RadGridView, plAll As Boolean)
        Dim loFrom As BindingSource = TryCast(poFrom?.MasterTemplate.DataSource, BindingSource)
        Dim loTo As BindingSource = TryCast(poTo?.MasterTemplate.DataSource, BindingSource)
        If loFrom Is Nothing OrElse loTo Is Nothing OrElse loFrom.Current Is Nothing Then Exit Sub
        For Each loItem As Object In If(plAll, loFrom.List.Cast(Of Object)().ToList(), New List(Of Object) From {loFrom.Current})
            loFrom.Remove(loItem)
            loTo.Add(loItem)
        Next
    End Sub
End Class
