Imports Telerik.WinControls.UI

''' <summary>
''' R_Add is a button that calls its conductor's _Add after the base click, so Click handlers run
''' first. With no conductor set, the click does nothing further. R_ResourceId is not read in this
''' class.
''' </summary>
Public Class R_Add
    Inherits RadButton
    Public Property R_ConductorSource As R_Conductor
    Public Property R_ResourceId As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        ' Adding the button to the designer's components container ties its disposal to that
        ' container.
        poContainer.Add(Me)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        R_ConductorSource?._Add()
    End Sub
End Class

''' <summary>
''' R_Edit follows the same pattern as R_Add but calls _Edit on the conductor.
''' </summary>
Public Class R_Edit
    Inherits RadButton
    Public Property R_ConductorSource As R_Conductor
    Public Property R_ResourceId As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        R_ConductorSource?._Edit()
    End Sub
End Class

''' <summary>
''' R_Delete follows the same pattern, forwarding the click to the conductor's _Delete.
''' </summary>
Public Class R_Delete
    Inherits RadButton
    Public Property R_ConductorSource As R_Conductor
    Public Property R_ResourceId As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        R_ConductorSource?._Delete()
    End Sub
End Class

''' <summary>
''' R_Save follows the same pattern, forwarding to _Save.
''' </summary>
Public Class R_Save
    Inherits RadButton
    Public Property R_ConductorSource As R_Conductor
    Public Property R_ResourceId As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        R_ConductorSource?._Save()
    End Sub
End Class

''' <summary>
''' R_Cancel follows the same pattern, forwarding to _Cancel.
''' </summary>
Public Class R_Cancel
    Inherits RadButton
    Public Property R_ConductorSource As R_Conductor
    Public Property R_ResourceId As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        R_ConductorSource?._Cancel()
    End Sub
End Class

''' <summary>Saves every row of its conductor's grid at once (R_ServiceSaveBatch).</summary>
Public Class R_SaveBatch
    Inherits RadButton
    ''' <summary>
    ''' A handler sets plCancel to True to stop the batch save for that click.
    ''' </summary>
    Public Event R_BeforeSaveBatch(ByRef plCancel As Boolean)
    Public Property R_ConductorGrid As R_ConductorGrid
    Public Property R_ResourceId As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        Dim llCancel As Boolean
        MyBase.OnClick(e)
        Try
            RaiseEvent R_BeforeSaveBatch(llCancel)
            ' The save is skipped when the grid or its _Gridview is not set, so an unwired button
            ' does nothing.
            If Not llCancel AndAlso R_ConductorGrid?._Gridview IsNot Nothing Then R_ConductorGrid._Gridview._SaveBatch()
        Catch ex As Exception
            ' Exceptions from the event handlers or from the save are shown on the containing
            ' form, not rethrown.
            R_FormBase._Display(TryCast(FindForm(), R_FormBase), ex)
        End Try
    End Sub
End Class

''' <summary>Opens a form chosen by the screen as a dialog with a parameter.</summary>
Friend Class R_Opener
    ''' <summary>
    ''' Returns None when the screen chose no target form, or when the button is not on an
    ''' R_FormBase. Callers read None as "nothing opened".
    ''' </summary>
    Friend Shared Function _Open(poButton As Control, poTarget As R_FormBase, poParameter As Object, pcTitle As String, pcAccess As String) As DialogResult
        Dim loOwner As R_FormBase = TryCast(poButton.FindForm(), R_FormBase)
        If poTarget Is Nothing OrElse loOwner Is Nothing Then Return DialogResult.None
        Return loOwner._OpenDialog(poTarget, poParameter, pcTitle, pcAccess)
    End Function
End Class

''' <summary>Opens a pop-up; its answer and entity come back in R_After_Open_Form.</summary>
Public Class R_PopUp
    Inherits R_RadButton
    Public Event R_Before_Open_Form(ByRef poTargetForm As R_FormBase, ByRef poParameter As Object)
    Public Event R_Access_PopUp_Form(ByRef pcAccess As String)
    Public Event R_After_Open_Form(poPopUpResult As DialogResult, poEntityResult As Object)
    Public Property R_Title As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        MyBase.New(poContainer)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        Dim loForm As R_FormBase = Nothing
        Dim loPar As Object = Nothing
        Dim lcAccess As String = ""
        MyBase.OnClick(e)
        Try
            ' The events run in order. The target form and parameter come back through ByRef, then
            ' the access string. A handler that sets no form makes _Open return None.
            RaiseEvent R_Before_Open_Form(loForm, loPar)
            RaiseEvent R_Access_PopUp_Form(lcAccess)
            Dim leResult As DialogResult = R_Opener._Open(Me, loForm, loPar, R_Title, lcAccess)
            ' R_After_Open_Form is raised only when a form actually opened. CType cannot fail
            ' here, because _Open returns None unless the button's form is an R_FormBase. The
            ' entity is read from that form after the dialog returns.
            If leResult <> DialogResult.None Then RaiseEvent R_After_Open_Form(leResult, CType(FindForm(), R_FormBase)._PopUpEntity)
        Catch ex As Exception
            R_FormBase._Display(TryCast(FindForm(), R_FormBase), ex)
        End Try
    End Sub
End Class

''' <summary>Opens a detail form; on return the owner gets R_Return_From_Detail.</summary>
Public Class R_Detail
    Inherits R_RadButton
    Public Event R_Before_Open_Form(ByRef poTargetForm As R_FormBase, ByRef poParameter As Object)
    Public Event R_Access_Detail_Form(ByRef pcAccess As String)
    Public Property R_Title As String
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        MyBase.New(poContainer)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        Dim loForm As R_FormBase = Nothing
        Dim loPar As Object = Nothing
        Dim lcAccess As String = ""
        MyBase.OnClick(e)
        Try
            RaiseEvent R_Before_Open_Form(loForm, loPar)
            RaiseEvent R_Access_Detail_Form(lcAccess)
            ' The owner receives the detail form and this button's Name, which lets it tell which
            ' detail button returned.
            If R_Opener._Open(Me, loForm, loPar, R_Title, lcAccess) <> DialogResult.None Then CType(FindForm(), R_FormBase)._ReturnFromDetail(loForm, Name)
        Catch ex As Exception
            R_FormBase._Display(TryCast(FindForm(), R_FormBase), ex)
        End Try
    End Sub
End Class

''' <summary>
''' Opens a lookup form; the entity chosen there comes back in R_Return_LookUp, and its
''' R_Field_Value / R_Field_Description fill R_TextBox_Value / R_TextBox_Description.
''' </summary>
Public Class R_LookUp
    Inherits R_RadButton
    Public Event R_Before_Open_Form(ByRef poTargetForm As R_FormBase, ByRef poParameter As Object)
    Public Event R_Return_LookUp(poReturnObject As Object)
    Public Property R_Title As String
    Public Property R_Field_Value As String
    Public Property R_Field_Description As String
    Public Property R_TextBox_Value As Control
    Public Property R_TextBox_Description As Control
    Public Sub New()
    End Sub
    Public Sub New(poContainer As IContainer)
        MyBase.New(poContainer)
    End Sub
    Protected Overrides Sub OnClick(e As EventArgs)
        Dim loForm As R_FormBase = Nothing
        Dim loPar As Object = Nothing
        MyBase.OnClick(e)
        Try
            RaiseEvent R_Before_Open_Form(loForm, loPar)
            ' Only OK continues. Cancel, or no form opened, ends without raising R_Return_LookUp.
            If R_Opener._Open(Me, loForm, loPar, R_Title, "") <> DialogResult.OK Then Exit Sub
            Dim loResult As Object = CType(FindForm(), R_FormBase)._PopUpEntity
            ' With no entity, the text boxes stay unchanged, but R_Return_LookUp is still raised
            ' with Nothing.
            If loResult IsNot Nothing Then
                ' Each text box is filled only when both the box and its field name are set. The
                ' value is read by member name from the entity and converted with CStr.
                If R_TextBox_Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(R_Field_Value) Then R_TextBox_Value.Text = CStr(R_FormBase._Prop(loResult, R_Field_Value))
                If R_TextBox_Description IsNot Nothing AndAlso Not String.IsNullOrEmpty(R_Field_Description) Then R_TextBox_Description.Text = CStr(R_FormBase._Prop(loResult, R_Field_Description))
            End If
            RaiseEvent R_Return_LookUp(loResult)
        Catch ex As Exception
            R_FormBase._Display(TryCast(FindForm(), R_FormBase), ex)
        End Try
    End Sub
End Class

''' <summary>OK and Cancel of a pop-up: OK hands the entity and the answer to the opener.</summary>
Public Class R_ReturnPopUp
    Inherits RadPanel
    ''' <summary>
    ''' Validation runs for both OK and Cancel. Setting plCancel leaves the pop-up open.
    ''' </summary>
    Public Event R_ValidationPopUpResult(ByRef plCancel As Boolean, poButton As DialogResult)
    Public Event R_SetPopUpResult(ByRef poEntityResult As Object)
    Public Sub New()
        Dim loOk As New RadButton With {.Text = R_FrontEndRes._GetMessage("OK"), .Dock = DockStyle.Left}
        Dim loCancel As New RadButton With {.Text = R_FrontEndRes._GetMessage("Cancel"), .Dock = DockStyle.Right}
        AddHandler loOk.Click, Sub() _Return(DialogResult.OK)
        AddHandler loCancel.Click, Sub() _Return(DialogResult.Cancel)
        Controls.Add(loOk)
        Controls.Add(loCancel)
    End Sub
    Private Sub _Return(peResult As DialogResult)
        Dim llCancel As Boolean
        Dim loEntity As Object = Nothing
        Dim loForm As Form = FindForm()
        Try
            RaiseEvent R_ValidationPopUpResult(llCancel, peResult)
            If llCancel Then Exit Sub
            ' The entity is requested only on OK. On Cancel the owner receives Nothing as the
            ' entity.
            If peResult = DialogResult.OK Then RaiseEvent R_SetPopUpResult(loEntity)
            Dim loOwner As R_FormBase = TryCast(loForm.Owner, R_FormBase)
            ' The entity is stored on the owner before the result, so the owner's
            ' R_After_Open_Form reads the new entity.
            If loOwner IsNot Nothing Then
                loOwner.R_SetPopUpEntityResult(loEntity)
                loOwner.R_SetPopUpResult(peResult)
            End If
            ' Setting DialogResult is what closes the modal pop-up and makes the opener's _Open
            ' return.
            loForm.DialogResult = peResult
        Catch ex As Exception
            R_FormBase._Display(TryCast(loForm, R_FormBase), ex)
        End Try
    End Sub
End Class

''' <summary>OK and Cancel of a lookup form: OK returns the current row of R_BindingSource.</summary>
Public Class R_ReturnLookUpAndFind
    Inherits RadPanel
    Public Property R_BindingSource As BindingSource
    ''' <summary>
    ''' _OK and _Cancel are found or created once by _Buttons.
    ''' </summary>
    Private _OK As Control
    Private _Cancel As Control

    ''' <summary>
    ''' Reading this property builds the buttons early, so a form can assign its AcceptButton before
    ''' the panel is created.
    ''' </summary>
    Public ReadOnly Property R_OKButton As IButtonControl
        Get
            _Buttons()
            Return CType(_OK, IButtonControl)
        End Get
    End Property

    Public ReadOnly Property R_CancelButton As IButtonControl
        Get
            _Buttons()
            Return CType(_Cancel, IButtonControl)
        End Get
    End Property

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        _Buttons()
    End Sub

    ''' <summary>Takes the buttons placed in it (the one named Cancel cancels), or makes its own.</summary>
    Private Sub _Buttons()
        ' The guard means the Click handlers are attached only once, however many times _Buttons
        ' is called.
        If _OK IsNot Nothing Then Exit Sub
        Dim loButtons As List(Of Control) = Controls.OfType(Of IButtonControl)().Cast(Of Control)().ToList()
        ' The Cancel button is the first child whose name contains "cancel" in any case. The OK
        ' button is the first other child button. Example: "btnSelect" and "btnCancel" give
        ' OK=btnSelect and Cancel=btnCancel. A missing button is created and docked.
        _Cancel = loButtons.FirstOrDefault(Function(b) b.Name.IndexOf("cancel", StringComparison.OrdinalIgnoreCase) >= 0)
        _OK = loButtons.FirstOrDefault(Function(b) b IsNot _Cancel)
        If _OK Is Nothing Then
            _OK = New RadButton With {.Text = R_FrontEndRes._GetMessage("OK"), .Dock = DockStyle.Left}
            Controls.Add(_OK)
        End If
        If _Cancel Is Nothing Then
            _Cancel = New RadButton With {.Text = R_FrontEndRes._GetMessage("Cancel"), .Dock = DockStyle.Right}
            Controls.Add(_Cancel)
        End If
        AddHandler _OK.Click, Sub() _Return(DialogResult.OK)
        AddHandler _Cancel.Click, Sub() _Return(DialogResult.Cancel)
    End Sub

    Private Sub _Return(peResult As DialogResult)
        Dim loForm As Form = FindForm()
        Dim loOwner As R_FormBase = TryCast(loForm.Owner, R_FormBase)
        ' OK with no current row, or with no binding source at all, does nothing, so the lookup
        ' stays open until a row is chosen.
        If peResult = DialogResult.OK AndAlso R_BindingSource?.Current Is Nothing Then Exit Sub
        ' Cancel hands Nothing to the owner, so an earlier entity is overwritten.
        If loOwner IsNot Nothing Then loOwner.R_SetPopUpEntityResult(If(peResult = DialogResult.OK, R_BindingSource.Current, Nothing))
        loForm.DialogResult = peResult
    End Sub
End Class
