Imports System.Reflection

''' <summary>
''' The keyboard of the screen tests: keys typed into a control as the system hands them to it (for each
''' character a key down, the character and a key up), so the control's own key handling takes them.
''' </summary>
Public Module Keyboard
    Private Const WM_KEYDOWN As Integer = &H100, WM_KEYUP As Integer = &H101, WM_CHAR As Integer = &H102
    Private ReadOnly _WndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>
    ''' Focuses poControl (a control made of parts: its first part that takes the focus, as a click on it does) and types
    ''' pcKeys over its text; a carriage return (vbCr) is the Enter key.
    ''' </summary>
    Public Sub TypeKeys(poControl As Control, pcKeys As String)
        Dim loTarget As Control = poControl
        Do While loTarget.Controls.Cast(Of Control).Any(Function(c) c.CanSelect)
            loTarget = loTarget.Controls.Cast(Of Control).First(Function(c) c.CanSelect)
        Loop
        loTarget.Focus()
        Application.DoEvents()
        ' what the box holds is typed over, as after Ctrl+A
        TryCast(loTarget, TextBoxBase)?.SelectAll()
        TryCast(loTarget, UpDownBase)?.Select(0, loTarget.Text.Length)
        For Each lcKey As Char In pcKeys
            Dim lnKey As Integer = If(Char.IsLetterOrDigit(lcKey) OrElse Convert.ToInt32(lcKey) = 13, Convert.ToInt32(Char.ToUpperInvariant(lcKey)), 0)
            If lnKey <> 0 Then Send(loTarget, WM_KEYDOWN, lnKey)
            Send(loTarget, WM_CHAR, Convert.ToInt32(lcKey))
            If lnKey <> 0 Then Send(loTarget, WM_KEYUP, lnKey)
        Next
        Application.DoEvents()
    End Sub

    Private Sub Send(poControl As Control, pnMessage As Integer, pnParam As Integer)
        _WndProc.Invoke(poControl, {Message.Create(poControl.Handle, pnMessage, New IntPtr(pnParam), IntPtr.Zero)})
    End Sub
End Module
