Imports System.Reflection

''' <summary>
''' Conducts one record bound through R_BindingSource: get, add, edit, save, cancel and
''' delete go through its events, and the controls that name it are enabled by its mode.
''' </summary>
Public Class R_Conductor
    Inherits Component
    Implements ISupportInitialize

    ''' <summary>The designers bracket their settings with BeginInit/EndInit; nothing waits for them.</summary>
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Enum e_Mode
        None = -1
        Normal = 0
        NormalMode = 0
        Browse = 0
        View = 0
        Display = 0
        EndEdit = 0
        Add = 1
        AddMode = 1
        eAdd = 1
        Edit = 2
        EditMode = 2
        Update = 2
        eEdit = 2
        EditGrid = 2
    End Enum

    Public Event R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object)
    Public Event R_Display(poEntity As Object, peMode As e_Mode)
    Public Event R_SetAdd(plEnable As Boolean)
    Public Event R_SetEdit(plEnable As Boolean)
    Public Event R_SetOther(plEnable As Boolean)
    Public Event R_SetHasData(plEnable As Boolean)
    Public Event R_BeforeAdd(ByRef plCancel As Boolean)
    Public Event R_AfterAdd(ByRef poEntity As Object)
    Public Event R_BeforeEdit(poEntity As Object, ByRef plCancel As Boolean)
    Public Event R_CheckEdit(poEntity As Object, ByRef plAllowEdit As Boolean)
    Public Event R_BeforeCancel(ByRef poEntity As Object, peMode As e_Mode, ByRef plCancel As Boolean)
    Public Event R_Validation(poEntity As Object, peMode As e_Mode, ByRef plCancel As Boolean)
    Public Event R_Saving(ByRef poEntity As Object, peMode As e_Mode)
    Public Event R_ServiceSave(poEntity As Object, peMode As e_Mode, ByRef poEntityResult As Object)
    Public Event R_AfterSave(poEntity As Object, peMode As e_Mode)
    Public Event R_CheckDelete(poEntity As Object, ByRef plAllowDelete As Boolean)
    Public Event R_BeforeDelete(poEntity As Object, ByRef plCancel As Boolean)
    Public Event R_ServiceDelete(poEntity As Object)
    Public Event R_AfterDelete()
    Public Event R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object)

    Public Property R_BindingSource As BindingSource
    Private _Parent As R_Conductor

    Public Property R_ConductorParent As R_Conductor
        Get
            Return _Parent
        End Get
        Set(value As R_Conductor)
            _Parent = value
            If value IsNot Nothing AndAlso Not value._Children.Contains(Me) Then value._Children.Add(Me)
        End Set
    End Property
    Public Property R_IsHeader As Boolean
    Public Property R_RadGroupBox As R_RadGroupBox
    Public Property R_DisableDataNotFound As Boolean

    Private _Mode As e_Mode = e_Mode.None
    Private _AddShown As Boolean?
    Private _Saved As Object
    Private ReadOnly _Pushed As New Dictionary(Of Windows.Forms.Binding, Object)
    Private ReadOnly _Pushing As New Dictionary(Of Windows.Forms.Binding, Object)
    Friend ReadOnly _Controls As New List(Of Control)
    Friend ReadOnly _Children As New List(Of R_Conductor)
    Friend _ErrorProvider As ErrorProvider
    Friend ReadOnly _Docks As New List(Of R_PredefinedDock)

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public ReadOnly Property R_Mode As e_Mode
        Get
            Return _Mode
        End Get
    End Property

    Friend ReadOnly Property _Entity As Object
        Get
            Return If(R_BindingSource Is Nothing, Nothing, R_BindingSource.Current)
        End Get
    End Property

    ''' <summary>Fetches the record for poEntity through R_ServiceGetRecord and shows it.</summary>
    Public Sub R_GetEntity(poEntity As Object)
        Dim loResult As Object = Nothing
        _Try(Sub()
                 RaiseEvent R_ServiceGetRecord(poEntity, loResult)
                 If loResult Is Nothing AndAlso Not R_DisableDataNotFound Then
                     Throw R_FrontEndRes._Error("DataNotFound")
                 End If
                 _SetEntity(loResult)
             End Sub)
    End Sub

    ''' <summary>Shows poEntity as the current record, without asking the service.</summary>
    Public Sub _SetEntity(poEntity As Object)
        _Bind(poEntity)
        _SetMode(If(poEntity Is Nothing, e_Mode.None, e_Mode.Normal))
    End Sub

    Friend Sub _Add()
        Dim llCancel As Boolean
        _Try(Sub()
                 RaiseEvent R_BeforeAdd(llCancel)
                 If llCancel Then Exit Sub
                 _Saved = _Entity
                 Dim loEntity As Object = Activator.CreateInstance(_EntityType)
                 _EmptyText(loEntity)
                 ' bound before R_AfterAdd, which may set the screen's controls: their values go to the new record, not the stored one;
                 ' the controls then show what it set in the record itself (or the record it hands back)
                 _Bind(loEntity)
                 RaiseEvent R_AfterAdd(loEntity)
                 ' (a value it set in a control that Mono's binding takes on validating only is written to the record first)
                 _WriteChanged()
                 If loEntity Is _Entity Then R_BindingSource.ResetBindings(False) Else _Bind(loEntity)
                 _SetMode(e_Mode.Add)
             End Sub)
    End Sub

    Friend Sub _Edit()
        Dim llCancel As Boolean
        Dim llAllow As Boolean = True
        _Try(Sub()
                 RaiseEvent R_CheckEdit(_Entity, llAllow)
                 If Not llAllow Then Throw R_FrontEndRes._Error("EditNotAllowed")
                 RaiseEvent R_BeforeEdit(_Entity, llCancel)
                 If llCancel OrElse Not _LockUnlock(R_eLockUnlock.Lock, _Entity) Then Exit Sub
                 _Saved = R_Utility.Clone(_Entity)
                 _SetMode(e_Mode.Edit)
             End Sub)
    End Sub

    Friend Sub _Cancel()
        Dim llCancel As Boolean
        Dim loEntity As Object = _Entity
        _Try(Sub()
                 RaiseEvent R_BeforeCancel(loEntity, _Mode, llCancel)
                 If llCancel Then Exit Sub
                 ' a child's row still open is dropped first, as Escape drops it: the child's add or edit would keep this one blocked
                 For Each loChild As R_ConductorGridBase In _Children.OfType(Of R_ConductorGridBase)()
                     loChild._Gridview?._CancelRow()
                 Next
                 If _Mode = e_Mode.Edit Then _LockUnlock(R_eLockUnlock.Unlock, _Saved)
                 ' the mode returned to is set first: what the saved record's binding raises on the screen sees no add
                 _Mode = If(_Saved Is Nothing, e_Mode.None, e_Mode.Normal)
                 _Bind(_Saved)
                 _SetMode(_Mode)
             End Sub)
    End Sub

    Friend Sub _Save()
        Dim leMode As e_Mode = _Mode
        _Try(Sub()
                 Dim llCancel As Boolean
                 Dim loEntity As Object = _Entity
                 Dim loResult As Object = Nothing
                 If R_BindingSource IsNot Nothing Then
                     ' as .NET's EndEdit, a control changed since its binding last showed the record's value goes to the record (one a
                     ' screen's code set too); the others leave the record as it is, and a value that doesn't parse is left out
                     _WriteChanged()
                     R_BindingSource.EndEdit()
                 End If
                 RaiseEvent R_Validation(loEntity, leMode, llCancel)
                 ' A screen may only mark its fields on the error provider.
                 If llCancel OrElse (_ErrorProvider IsNot Nothing AndAlso _Controls.Any(Function(c) _ErrorProvider.GetError(c) <> "")) Then Exit Sub
                 RaiseEvent R_Saving(loEntity, leMode)
                 RaiseEvent R_ServiceSave(loEntity, leMode, loResult)
                 If leMode = e_Mode.Edit Then _LockUnlock(R_eLockUnlock.Unlock, loEntity)
                 If loResult Is Nothing Then loResult = loEntity
                 ' as in _Cancel, the mode returned to is set first: what the stored record's binding raises on the screen sees no add
                 _Mode = e_Mode.Normal
                 _Bind(loResult)
                 _Grid(Sub(poGrid) poGrid._FromConductor(_ToGrid(loResult), leMode = e_Mode.Add))
                 _SetMode(e_Mode.Normal)
                 RaiseEvent R_AfterSave(loResult, leMode)
             End Sub)
    End Sub

    Friend Sub _Delete()
        Dim llAllow As Boolean = True
        Dim llCancel As Boolean
        Dim loEntity As Object = _Entity
        _Try(Sub()
                 RaiseEvent R_CheckDelete(loEntity, llAllow)
                 If Not llAllow Then Throw R_FrontEndRes._Error("DeleteNotAllowed")
                 If R_RadMessageBox.Show(R_FrontEndRes._GetMessage("DeleteConfirm"), R_FrontEndRes._GetMessage("Confirm"), MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
                 RaiseEvent R_BeforeDelete(loEntity, llCancel)
                 If llCancel OrElse Not _LockUnlock(R_eLockUnlock.Lock, loEntity) Then Exit Sub
                 Try
                     RaiseEvent R_ServiceDelete(loEntity)
                 Finally
                     _LockUnlock(R_eLockUnlock.Unlock, loEntity)
                 End Try
                 ' a record the screen showed during its delete (GSM00500 reloads its tree) stays the one shown
                 If _Entity Is Nothing OrElse _Entity Is loEntity Then _Bind(Nothing) : _SetMode(e_Mode.None)
                 ' the grid then shows the row now current, where one is left
                 _Grid(Sub(poGrid) poGrid._RemoveCurrent())
                 RaiseEvent R_AfterDelete()
             End Sub)
    End Sub

    Private Function _ToGrid(poEntity As Object) As Object
        Dim loGridEntity As Object = R_Utility.Clone(poEntity)
        ' The grid's row is a copy, as is what the screen gets to turn into it: the shown record keeps its own values.
        RaiseEvent R_ConvertToGridEntity(R_Utility.Clone(poEntity), loGridEntity)
        Return loGridEntity
    End Function

    Private Sub _Grid(poAction As Action(Of R_RadGridView))
        For Each loGrid As R_RadGridView In _Controls.OfType(Of R_RadGridView)()
            If loGrid.R_ConductorSource Is Me Then poAction(loGrid)
        Next
    End Sub

    Private ReadOnly Property _EntityType As Type
        Get
            Dim loSource As Object = R_BindingSource.DataSource
            Return If(TypeOf loSource Is Type, CType(loSource, Type), loSource.GetType())
        End Get
    End Property

    ''' <summary>Writes to the record each binding whose control's value Mono takes on validating only, where the control changed since its last push.</summary>
    Private Sub _WriteChanged()
        For Each loBinding As Windows.Forms.Binding In R_BindingSource.CurrencyManager.Bindings.Cast(Of Windows.Forms.Binding)().Where(Function(b) b.DataSourceUpdateMode = DataSourceUpdateMode.OnValidation AndAlso
            Not (_Pushed.ContainsKey(b) AndAlso Equals(_Pushed(b), _Value(b)))).ToList()
            loBinding.WriteValue()
        Next
    End Sub

    ''' <summary>Keeps what a binding's push of the record's value left in its control (Mono raises this with formatting on).</summary>
    Private Sub _OnPush(sender As Object, e As BindingCompleteEventArgs)
        If e.BindingCompleteContext = BindingCompleteContext.ControlUpdate Then _Pushed(e.Binding) = _Value(e.Binding) : _Pushing.Remove(e.Binding)
    End Sub

    ''' <summary>A push begins: the record's value it shows is kept until it ends.</summary>
    Private Sub _OnFormat(sender As Object, e As ConvertEventArgs)
        _Pushing(CType(sender, Windows.Forms.Binding)) = e.Value
    End Sub

    ''' <summary>What Mono writes back from a control while its own push sets it is the record's own value (as .NET writes nothing).</summary>
    Private Sub _OnParse(sender As Object, e As ConvertEventArgs)
        Dim loValue As Object = Nothing
        If _Pushing.TryGetValue(CType(sender, Windows.Forms.Binding), loValue) Then e.Value = loValue
    End Sub

    Private Shared Function _Value(poBinding As Windows.Forms.Binding) As Object
        Return TypeDescriptor.GetProperties(poBinding.Control)(poBinding.PropertyName).GetValue(poBinding.Control)
    End Function

    Private Sub _Bind(poEntity As Object)
        ' An add ends while its own record is still bound: what a screen resets there (GSM04300 ticks Taxable and
        ' clears the purchase unit) doesn't reach the record shown next.
        If _AddShown.GetValueOrDefault() Then _AddShown = False : RaiseEvent R_SetAdd(False)
        If R_BindingSource Is Nothing Then Exit Sub
        ' An empty value reaches a field as Nothing, as under .NET (Mono's DBNull is refused by a String field).
        ' The designers' formatting, which Mono's Binding constructor drops, leaves out a value that doesn't parse and
        ' raises BindingComplete after each push: what the push shows is kept, so Save takes only a control changed since.
        ' A control bound OnPropertyChanged, which Mono pulls from while the push sets it, gives the record back its own value (a NULL stays NULL).
        For Each loBinding As Windows.Forms.Binding In R_BindingSource.CurrencyManager.Bindings
            loBinding.DataSourceNullValue = Nothing
            loBinding.FormattingEnabled = True
            RemoveHandler loBinding.BindingComplete, AddressOf _OnPush
            AddHandler loBinding.BindingComplete, AddressOf _OnPush
            RemoveHandler loBinding.Format, AddressOf _OnFormat
            AddHandler loBinding.Format, AddressOf _OnFormat
            RemoveHandler loBinding.Parse, AddressOf _OnParse
            AddHandler loBinding.Parse, AddressOf _OnParse
        Next
        R_BindingSource.DataSource = If(poEntity, CObj(_EntityType))
    End Sub

    ''' <summary>Enables the controls and buttons of this conductor and its relatives for peMode.</summary>
    Friend Sub _SetMode(peMode As e_Mode)
        _Mode = peMode
        If peMode <> e_Mode.Add AndAlso peMode <> e_Mode.Edit AndAlso _ErrorProvider IsNot Nothing Then _ErrorProvider.Clear()
        ' the parent first: what this conductor's R_SetOther sets on the parent's buttons (GSM01020) then stands
        If R_ConductorParent IsNot Nothing Then R_ConductorParent._Refresh()
        _Refresh(True)
        For Each loChild As R_Conductor In _Children
            loChild._Refresh()
        Next
        For Each loDock As R_PredefinedDock In _Docks
            loDock._Refresh(_HasData, peMode = e_Mode.Normal)
        Next
        RaiseEvent R_Display(_Entity, peMode)
    End Sub

    Friend Sub _OpenDocks(poForm As R_FormBase)
        For Each loDock As R_PredefinedDock In _Docks
            loDock._Open(poForm)
            loDock._Refresh(_HasData, False)
        Next
    End Sub

    Friend ReadOnly Property _Busy As Boolean
        Get
            Return _Mode = e_Mode.Add OrElse _Mode = e_Mode.Edit
        End Get
    End Property

    ''' <summary>True while the parent or a child conductor is adding or editing.</summary>
    Private ReadOnly Property _Blocked As Boolean
        Get
            Return (R_ConductorParent IsNot Nothing AndAlso R_ConductorParent._Busy) OrElse _Children.Any(Function(c) c._Busy)
        End Get
    End Property

    Friend Overridable ReadOnly Property _HasData As Boolean
        Get
            Return _Entity IsNot Nothing
        End Get
    End Property

    ''' <summary>plOwnMode: this conductor's own mode changed; a relative's change leaves the fields of an Add or Edit as the screen set them.</summary>
    Friend Sub _Refresh(Optional plOwnMode As Boolean = False)
        Dim llNormal As Boolean = Not _Busy AndAlso Not _Blocked
        For Each loCtl As Control In _Controls
            If TypeOf loCtl Is R_Add Then
                loCtl.Enabled = llNormal AndAlso _Allows("A")
            ElseIf TypeOf loCtl Is R_Edit Then
                loCtl.Enabled = llNormal AndAlso _HasData AndAlso _Allows("U")
            ElseIf TypeOf loCtl Is R_Delete Then
                loCtl.Enabled = llNormal AndAlso _HasData AndAlso _Allows("D")
            ElseIf TypeOf loCtl Is R_Save OrElse TypeOf loCtl Is R_Cancel Then
                loCtl.Enabled = _Busy
            ElseIf _Flag(loCtl, "R_EnableADD") OrElse _Flag(loCtl, "R_EnableEDIT") OrElse _Flag(loCtl, "R_EnableOTHER") OrElse _Flag(loCtl, "R_EnableHASDATA") Then
                Select Case _Mode
                    Case e_Mode.Add : If plOwnMode Then loCtl.Enabled = _Flag(loCtl, "R_EnableADD")
                    Case e_Mode.Edit : If plOwnMode Then loCtl.Enabled = _Flag(loCtl, "R_EnableEDIT")
                    Case Else : loCtl.Enabled = llNormal AndAlso (_Flag(loCtl, "R_EnableOTHER") OrElse (_Flag(loCtl, "R_EnableHASDATA") AndAlso _HasData))
                End Select
            End If
        Next
        ' R_SetAdd marks the start and end of an add: a screen prepares its new record there (GSM04300 clears its
        ' purchase-unit list), which an edit or a refresh from a relative must not repeat.
        If Not _AddShown.HasValue OrElse _AddShown.Value <> (_Mode = e_Mode.Add) Then
            _AddShown = (_Mode = e_Mode.Add)
            RaiseEvent R_SetAdd(_AddShown.Value)
        End If
        RaiseEvent R_SetEdit(_Mode = e_Mode.Edit)
        ' Other controls follow this conductor's own rows: a child's stay usable while its parent adds or edits
        RaiseEvent R_SetOther(Not _Busy AndAlso Not _Children.Any(Function(c) c._Busy))
        RaiseEvent R_SetHasData(llNormal AndAlso _HasData)
    End Sub

    ''' <summary>A new record's text fields start empty, not Nothing: the screens read them with .Trim and .ToString.</summary>
    Friend Shared Sub _EmptyText(poEntity As Object)
        If poEntity Is Nothing Then Exit Sub
        For Each loProp As PropertyDescriptor In TypeDescriptor.GetProperties(poEntity)
            If loProp.PropertyType Is GetType(String) AndAlso Not loProp.IsReadOnly AndAlso loProp.GetValue(poEntity) Is Nothing Then loProp.SetValue(poEntity, "")
        Next
    End Sub

    Friend Shared Function _Flag(poCtl As Object, pcName As String) As Boolean
        Dim loProp As PropertyInfo = poCtl.GetType().GetProperty(pcName)
        Return loProp IsNot Nothing AndAlso CBool(loProp.GetValue(poCtl, Nothing))
    End Function

    Friend ReadOnly Property _Form As R_FormBase
        Get
            Return _Controls.Select(Function(c) TryCast(c.FindForm(), R_FormBase)).FirstOrDefault(Function(f) f IsNot Nothing)
        End Get
    End Property

    Private Function _LockUnlock(peLock As R_eLockUnlock, poEntity As Object) As Boolean
        Return _Form Is Nothing OrElse _Form._LockUnlock(peLock, poEntity)
    End Function

    Private Function _Allows(pcAccess As String) As Boolean
        Return _Form Is Nothing OrElse _Form._Allows(pcAccess)
    End Function

    ''' <summary>Runs a step of the cycle; errors it raises are shown on the form.</summary>
    Friend Sub _Try(poAction As Action)
        Try
            poAction()
        Catch ex As Exception
            R_FormBase._Display(_Form, ex)
        End Try
    End Sub
End Class

''' <summary>A conductor whose record is the current row of a grid.</summary>
Public Class R_ConductorGridBase
    Inherits R_Conductor

    Friend _Gridview As R_RadGridView

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        MyBase.New(poContainer)
    End Sub

    Friend Overrides ReadOnly Property _HasData As Boolean
        Get
            Return _Gridview IsNot Nothing AndAlso _Gridview.Rows.Count > 0
        End Get
    End Property
End Class

Public Class R_ConductorGrid
    Inherits R_ConductorGridBase

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        MyBase.New(poContainer)
    End Sub
End Class
