Imports System.Drawing
Imports System.Reflection
Imports R_FrontEnd

''' <summary>
''' Keys and mouse clicks on a screen's grid, handed to its hosted grid as its window hands them on
''' (a key press, a click of a cell or of a row's header).
''' </summary>
Friend Module GridInput
    Private Sub Raise(poGrid As R_RadGridView, pcMethod As String, poArgs As EventArgs)
        GetType(Control).GetMethod(pcMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(poGrid.GridControl, {poArgs})
        Application.DoEvents()
    End Sub

    Friend Sub Press(poGrid As R_RadGridView, peKey As Keys)
        Raise(poGrid, "OnKeyDown", New KeyEventArgs(peKey))
    End Sub

    ''' <summary>Presses a key on the keyboard: it goes to whichever control holds the keyboard focus, as the window system hands it on.</summary>
    Friend Sub Key(peKey As Keys)
        Post(&H100, peKey)
        Application.DoEvents()
    End Sub

    ''' <summary>Types a character on the keyboard (its key pressed, then the character), left for the loop that runs (a message box's own) to hand on to the control that holds the keyboard focus.</summary>
    Friend Sub TypeChar(pcChar As Char)
        Post(&H100, AscW(Char.ToUpperInvariant(pcChar)))
        Post(&H102, AscW(pcChar))
    End Sub

    ''' <summary>Lets a key go: its release goes to whichever control holds the keyboard focus by then.</summary>
    Friend Sub Release(peKey As Keys)
        Post(&H101, peKey)
        Application.DoEvents()
    End Sub

    Private Sub Post(pnMessage As Integer, pnParam As Integer)
        Dim loXplat As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim leFlags As BindingFlags = BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim lnFocus = CType(loXplat.GetMethod("GetFocus", leFlags).Invoke(Nothing, Nothing), IntPtr)
        Dim loPost = loXplat.GetMethods(leFlags).First(Function(m) m.Name = "PostMessage" AndAlso m.GetParameters().Length = 4)
        If lnFocus <> IntPtr.Zero Then loPost.Invoke(Nothing, {lnFocus, [Enum].ToObject(loPost.GetParameters()(1).ParameterType, pnMessage), New IntPtr(pnParam), IntPtr.Zero})
    End Sub

    ''' <summary>Opens the current row's cell of the column for editing (F2) and picks the item shown as pcItem from its list.</summary>
    Friend Sub Choose(poGrid As R_RadGridView, pcColumn As String, pcItem As String)
        poGrid.CurrentColumn = poGrid.Columns(pcColumn)
        If Not poGrid.IsInEditMode Then poGrid.BeginEdit()
        Dim loList = CType(poGrid.GridControl.EditingControl, ComboBox)
        loList.SelectedIndex = loList.FindStringExact(pcItem)
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the middle of a row's cell of the column, or the row's header when pcColumn is Nothing.</summary>
    Friend Sub ClickRow(poGrid As R_RadGridView, pnRow As Integer, Optional pcColumn As String = Nothing)
        Dim loGrid = poGrid.GridControl
        Dim loBox As Rectangle = If(pcColumn Is Nothing, loGrid.GetRowDisplayRectangle(pnRow, False),
                                    loGrid.GetCellDisplayRectangle(loGrid.Columns(pcColumn).Index, pnRow, False))
        Dim lnX As Integer = If(pcColumn Is Nothing, loGrid.RowHeadersWidth \ 2, loBox.X + loBox.Width \ 2)
        For Each lcMethod In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Raise(poGrid, lcMethod, New MouseEventArgs(MouseButtons.Left, 1, lnX, loBox.Y + loBox.Height \ 2, 0))
        Next
    End Sub
End Module
