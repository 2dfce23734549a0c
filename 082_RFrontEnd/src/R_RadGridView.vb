Imports Telerik.WinControls.UI

''' <summary>
''' A grid that lists through R_ServiceGetListRecord. As a navigator (R_ConductorSource) its
''' current row feeds the conductor; as a normal grid it adds, edits and deletes rows inline
''' through its own events, with the record locked while it is edited.
''' </summary>
Public Class R_RadGridView
    Inherits RadGridView

    Public Event R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object)
    Public Event R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object)
    Public Event R_Display(poEntity As Object, poGridCellCollection As GridViewCellInfoCollection, peGridMode As R_eGridMode)
    Public Event R_BeforeAdd(ByRef plCancel As Boolean)
    Public Event R_AfterAdd(poGridCellCollection As GridViewCellInfoCollection)
    Public Event R_SetAddGridColumn(poGridCellCollection As GridViewCellInfoCollection, poGridColumnCollection As GridViewColumnCollection)
    Public Event R_SetEditGridColumn(poEntity As Object, poGridCellCollection As GridViewCellInfoCollection, poGridColumnCollection As GridViewColumnCollection)
    Public Event R_CheckGridAdd(poEntityCollection As Object, ByRef plAllowGridAdd As Boolean)
    Public Event R_CheckGridEdit(poEntityCollection As Object, ByRef plAllowGridEdit As Boolean)
    Public Event R_CheckGridDelete(poEntityCollection As Object, ByRef plAllowGridDelete As Boolean)
    Public Event R_Validation(poGridCellCollection As GridViewCellInfoCollection, peGridMode As R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String)
    Public Event R_Saving(ByRef poEntity As Object, poGridCellCollection As GridViewCellInfoCollection, peGridMode As R_eGridMode)
    Public Event R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object)
    Public Event R_CheckDelete(poEntity As Object, ByRef plAllowDelete As Boolean)
    Public Event R_BeforeDelete(poEntity As Object, ByRef plAllowDelete As Boolean)
    Public Event R_ServiceDelete(poEntity As Object)
    Public Event R_AfterDelete()
    Public Event R_ServiceSaveBatch(poEntityCollection As Object)
    Public Event R_CheckBoxValueChanged(plCheckState As Boolean, poCurrentColumn As Object)
    Public Event R_Before_Open_LookUpForm(sender As Object, e As EditorRequiredEventArgs, ByRef poTargetForm As R_FormBase, ByRef poParameter As Object)
    Public Event R_Return_LookUp(sender As Object, e As EditorRequiredEventArgs, poReturnObject As Object)

    Public Property R_ConductorSource As R_Conductor
    Public Property R_ConductorGridSource As R_ConductorGrid
    Public Property R_GridType As R_eGridType
    Public Property R_NewRowText As String
    Public Property R_DataAdded As Boolean
    Public Property R_EnableOTHER As Boolean
    Public Property R_DisableDeleteConfirmation As Boolean
    Public Property R_FontType As R_FontTypeEnumeration.eFontType
    Private _GridMode As R_eGridMode = R_eGridMode.NoData
    Private _EditRow As Integer = -1
    Private _Saved As Dictionary(Of PropertyDescriptor, Object)
    Private _Loading As Boolean
    Private _Hidden As Object
    Private ReadOnly _Locked As New Runtime.CompilerServices.ConditionalWeakTable(Of Object, Object)

    Public Sub New()
    End Sub

    Public Sub New(poContainer As IContainer)
        poContainer.Add(Me)
    End Sub

    Public ReadOnly Property R_GridMode As R_eGridMode
        Get
            Return _GridMode
        End Get
    End Property

    Public Property R_AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
        Get
            Return AutoSizeColumnsMode
        End Get
        Set(value As GridViewAutoSizeColumnsMode)
            AutoSizeColumnsMode = value
        End Set
    End Property

    Public Property R_EnableGrouping As Boolean
        Get
            Return EnableGrouping
        End Get
        Set(value As Boolean)
            EnableGrouping = value
        End Set
    End Property

    Public Property R_FilteringMode As R_eGridFilter
        Get
            Return If(EnableFiltering, R_eGridFilter.ColumnList, R_eGridFilter.None)
        End Get
        Set(value As R_eGridFilter)
            EnableFiltering = value = R_eGridFilter.ColumnList
        End Set
    End Property

    Private ReadOnly Property _Inline As Boolean
        Get
            Return R_GridType = R_eGridType.Normal AndAlso R_ConductorSource Is Nothing
        End Get
    End Property

    ''' <summary>Rows changed while the parent conductor adds or edits its record belong to that record, under its lock.</summary>
    Private ReadOnly Property _ParentBusy As Boolean
        Get
            Dim loParent As R_Conductor = R_ConductorGridSource?.R_ConductorParent
            Return loParent IsNot Nothing AndAlso loParent._Busy
        End Get
    End Property

    Private ReadOnly Property _Source As BindingSource
        Get
            Return TryCast(MasterTemplate.DataSource, BindingSource)
        End Get
    End Property

    Private ReadOnly Property _List As Object
        Get
            Return If(CObj(_Source), MasterTemplate.DataSource)
        End Get
    End Property

    Private Function _Cells(pnRow As Integer) As GridViewCellInfoCollection
        Return If(pnRow < 0 OrElse pnRow >= Rows.Count, Nothing, Rows(pnRow).Cells)
    End Function

    Private Function _Item(pnRow As Integer) As Object
        Return If(pnRow < 0 OrElse pnRow >= Rows.Count, Nothing, Rows(pnRow).DataBoundItem)
    End Function

    ''' <summary>Lists again for poEntity through R_ServiceGetListRecord.</summary>
    Public Sub R_RefreshGrid(poEntity As Object)
        Dim loResult As Object = Nothing
        Dim loCurrent As Object = CurrentRow?.DataBoundItem
        _Try(Sub()
                 RaiseEvent R_ServiceGetListRecord(poEntity, loResult)
                 _Quietly(Sub()
                              _Fill(loResult)
                              ' the record shown before stays current where the new list still holds it, wherever it is now
                              Dim lnRow As Integer = _Find(loCurrent)
                              If lnRow >= 0 Then CurrentRow = Rows(lnRow)
                          End Sub)
                 _SetMode(If(Rows.Count > 0, R_eGridMode.Normal, R_eGridMode.NoData))
                 _ShowCurrent()
             End Sub)
    End Sub

    Friend Overridable Sub _Fill(poList As Object)
        ' a row still being added is dropped, as Escape drops it: its editor may have lost its pick to the screen's new lists
        If _GridMode = R_eGridMode.Add Then _CancelRow()
        ' an edit still open ends first, or is dropped when its text is no value: Mono's grid would end it on the new list's rows
        If Not EndEdit() Then CancelEdit()
        If _Source IsNot Nothing Then
            ' Mono keeps the position of the old list, also past the end of a shorter new one
            If TypeOf poList Is IList AndAlso _Source.Position >= CType(poList, IList).Count Then _Source.Position = 0
            _Source.DataSource = poList
        Else
            MasterTemplate.DataSource = poList
        End If
    End Sub

    ''' <summary>
    ''' The row of the record poOld was: the same item, or the one that alone shares the most of its values with
    ''' it (its key is among them; a value that several rows hold identifies none). -1 when none shares any.
    ''' </summary>
    Private Function _Find(poOld As Object) As Integer
        If poOld Is Nothing Then Return -1
        Dim loItems As List(Of Object) = Rows.Select(Function(r) r.DataBoundItem).ToList()
        If loItems.Contains(poOld) Then Return loItems.IndexOf(poOld)
        Dim lnScore(loItems.Count - 1) As Integer
        For Each loProp As PropertyDescriptor In TypeDescriptor.GetProperties(poOld)
            Dim loValue As Object = loProp.GetValue(poOld)
            If loValue Is Nothing OrElse "".Equals(loValue) Then Continue For
            Dim loSame = Enumerable.Range(0, loItems.Count).Where(Function(i) loItems(i) IsNot Nothing AndAlso loItems(i).GetType() Is poOld.GetType() AndAlso Equals(loProp.GetValue(loItems(i)), loValue)).Take(2).ToList()
            If loSame.Count = 1 Then lnScore(loSame(0)) += 1
        Next
        Dim lnBest As Integer = If(loItems.Count = 0, 0, lnScore.Max())
        Return If(lnBest = 0, -1, Array.IndexOf(lnScore, lnBest))
    End Function

    Friend Overridable ReadOnly Property _BatchData As Object
        Get
            ' The list the grid was filled with: the screens cast it to their List(Of T).
            Return If(_Source IsNot Nothing, _Source.DataSource, MasterTemplate.DataSource)
        End Get
    End Property

    ''' <summary>Puts the caret in the cell, e.g. the one a validation found wrong.</summary>
    Public Sub R_SetCellFocus(poCell As GridViewCellInfo)
        ' while a new row's validation has it out of the list, the grid is left alone until it is back
        If _Hidden IsNot Nothing Then BeginInvoke(New MethodInvoker(Sub() R_SetCellFocus(poCell))) : Exit Sub
        CurrentRow = poCell.RowInfo
        CurrentColumn = poCell.ColumnInfo
        BeginEdit()
    End Sub

    ''' <summary>Gives each column its header from the screen's resources by R_ResourceId.</summary>
    Public Sub R_SetTextLanguageBaseGrid()
        _SetHeaders(R_FrontEndRes._FindResources(If(FindForm(), CObj(Me)).GetType()))
    End Sub

    Friend Sub _SetHeaders(poRes As Type)
        For Each loCol As GridViewDataColumn In MasterTemplate.Columns
            Dim lcText As String = R_FrontEndRes._GetText(poRes, TryCast(R_FormBase._Prop(loCol, "R_ResourceId"), String))
            If lcText IsNot Nothing Then loCol.HeaderText = lcText
        Next
    End Sub

    Private Sub _SetMode(peMode As R_eGridMode)
        _GridMode = peMode
        If R_ConductorGridSource IsNot Nothing Then
            R_ConductorGridSource._SetMode(CType(If(peMode = R_eGridMode.NoData, R_Conductor.e_Mode.None, CInt(peMode)), R_Conductor.e_Mode))
        End If
    End Sub

    ''' <summary>Raises R_Display for the current row; a navigator hands its record to its conductor.</summary>
    Private Sub _ShowCurrent()
        If CurrentRow Is Nothing OrElse _GridMode <> R_eGridMode.Normal Then Exit Sub
        Dim loEntity As Object = _Item(CurrentRow.Index)
        RaiseEvent R_Display(loEntity, _Cells(CurrentRow.Index), R_eGridMode.Normal)
        If R_ConductorSource IsNot Nothing AndAlso Not R_ConductorSource._Busy AndAlso loEntity IsNot Nothing Then
            Dim loResult As Object = loEntity
            RaiseEvent R_ServiceGetRecord(loEntity, loResult)
            R_ConductorSource.R_GetEntity(loResult)
        End If
    End Sub

    ''' <summary>Moving off an added or edited row saves it, or returns to it when it is refused.</summary>
    Private Sub _CurrentRowChanged(sender As Object, e As CurrentRowChangedEventArgs) Handles Me.CurrentRowChanged
        If _Loading Then Exit Sub
        If _EditRow >= 0 AndAlso (e.CurrentRow Is Nothing OrElse e.CurrentRow.Index <> _EditRow) Then
            If Not _Commit() Then
                BeginInvoke(New MethodInvoker(Sub() CurrentRow = Rows(_EditRow)))
                Exit Sub
            End If
        End If
        If _EditRow < 0 Then _ShowCurrent()
    End Sub

    ''' <summary>A new row: current while R_BeforeAdd prepares it, out of the bound list while R_AfterAdd fills it, as in the real grid.</summary>
    Private Sub _UserAddedRow(sender As Object, e As GridViewRowEventArgs) Handles Me.UserAddedRow
        Dim llCancel As Boolean
        Dim llAllow As Boolean = True
        If Not _Inline Then Exit Sub
        R_Conductor._EmptyText(e.Row.DataBoundItem)
        Dim loBefore As GridViewRowInfo = CurrentRow
        _Try(Sub()
                 RaiseEvent R_CheckGridAdd(_List, llAllow)
                 If llAllow Then
                     _Quietly(Sub() CurrentRow = e.Row)
                     RaiseEvent R_BeforeAdd(llCancel)
                 End If
                 If Not llAllow OrElse llCancel Then
                     _Quietly(Sub()
                                  Rows.Remove(e.Row)
                                  CurrentRow = loBefore
                              End Sub)
                     Exit Sub
                 End If
                 _EditRow = e.Row.Index
                 _SetMode(R_eGridMode.Add)
                 _OutOfList(_EditRow, Sub() RaiseEvent R_AfterAdd(e.Row.Cells))
                 RaiseEvent R_SetAddGridColumn(e.Row.Cells, MasterTemplate.Columns)
             End Sub)
    End Sub

    ''' <summary>Editing a row locks its record; columns without R_EnableADD / R_EnableEDIT stay closed.</summary>
    Private Sub _CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles Me.CellBeginEdit
        If Not _Inline Then Exit Sub
        Dim lcFlag As String = If(_GridMode = R_eGridMode.Add AndAlso e.RowIndex = _EditRow, "R_EnableADD", "R_EnableEDIT")
        If e.Column.GetType().GetProperty(lcFlag) IsNot Nothing AndAlso Not R_Conductor._Flag(e.Column, lcFlag) Then
            e.Cancel = True
            Exit Sub
        End If
        If _EditRow >= 0 Then
            e.Cancel = e.RowIndex <> _EditRow
            Exit Sub
        End If
        ' a tick in a selection column is taken at once, without editing (and locking) its row
        If TypeOf e.Column Is R_GridViewCheckBoxSelectColumn Then Exit Sub
        Dim llAllow As Boolean = True
        Dim loEntity As Object = e.Row.DataBoundItem
        _Try(Sub()
                 RaiseEvent R_CheckGridEdit(loEntity, llAllow)
                 If Not llAllow OrElse Not _LockUnlock(R_eLockUnlock.Lock, loEntity) Then
                     e.Cancel = True
                     Exit Sub
                 End If
                 _EditRow = e.RowIndex
                 ' the values the edit started from, for Escape
                 _Saved = If(loEntity Is Nothing, Nothing, TypeDescriptor.GetProperties(loEntity).Cast(Of PropertyDescriptor)().Where(Function(p) Not p.IsReadOnly).ToDictionary(Function(p) p, Function(p) p.GetValue(loEntity)))
                 _SetMode(R_eGridMode.Edit)
                 RaiseEvent R_SetEditGridColumn(loEntity, e.Row.Cells, MasterTemplate.Columns)
             End Sub, Sub() e.Cancel = True)
    End Sub

    ''' <summary>Leaving an added or edited row validates and saves it; a refusal keeps the caret there.</summary>
    Private Sub _RowValidating(sender As Object, e As RowValidatingEventArgs) Handles Me.RowValidating
        If e.Row.Index <> _EditRow OrElse (_GridMode <> R_eGridMode.Add AndAlso _GridMode <> R_eGridMode.Edit) Then Exit Sub
        e.Cancel = Not _Commit()
    End Sub

    ''' <summary>Validates and saves the row being added or edited; False when it stays open.</summary>
    Private Function _Commit() As Boolean
        Dim leMode As R_eGridMode = _GridMode
        Dim lnRow As Integer = _EditRow
        Dim loCells As GridViewCellInfoCollection = _Cells(lnRow)
        Dim llDone As Boolean
        _Try(Sub()
                 Dim llCancel As Boolean
                 Dim lcError As String = ""
                 ' A new row joins the bound list only once it is saved: its validation sees the list without it.
                 If leMode = R_eGridMode.Add Then
                     _OutOfList(lnRow, Sub() RaiseEvent R_Validation(loCells, leMode, llCancel, lcError))
                 Else
                     RaiseEvent R_Validation(loCells, leMode, llCancel, lcError)
                 End If
                 If llCancel Then
                     If Not String.IsNullOrEmpty(lcError) Then R_RadMessageBox.Show(lcError)
                     Exit Sub
                 End If
                 Dim loEntity As Object = _Item(lnRow)
                 Dim loResult As Object = Nothing
                 RaiseEvent R_Saving(loEntity, loCells, leMode)
                 RaiseEvent R_ServiceSave(loEntity, leMode, loResult)
                 If leMode = R_eGridMode.Edit Then _LockUnlock(R_eLockUnlock.Unlock, loEntity)
                 If loResult IsNot Nothing AndAlso loResult IsNot loEntity AndAlso _Source IsNot Nothing Then _Source(lnRow) = loResult
                 _EditRow = -1
                 _Saved = Nothing
                 _SetMode(R_eGridMode.Normal)
                 R_DataAdded = R_DataAdded OrElse leMode = R_eGridMode.Add
                 RaiseEvent R_Display(_Item(lnRow), _Cells(lnRow), R_eGridMode.Normal)
                 llDone = True
                 ' the row then shows the record as stored, where the screen reads one back
                 Dim loRecord As Object = Nothing
                 RaiseEvent R_ServiceGetRecord(_Item(lnRow), loRecord)
                 If loRecord IsNot Nothing AndAlso loRecord IsNot _Item(lnRow) AndAlso _Source IsNot Nothing Then
                     _Source(lnRow) = loRecord
                     RaiseEvent R_Display(loRecord, _Cells(lnRow), R_eGridMode.Normal)
                 End If
             End Sub)
        Return llDone
    End Function

    ''' <summary>Runs poAction with the new row's item out of the bound list (the real grid holds a new row apart until it is saved).</summary>
    Private Sub _OutOfList(pnRow As Integer, poAction As Action)
        _Hidden = If(_Source IsNot Nothing, _Item(pnRow), Nothing)
        If _Hidden IsNot Nothing Then _Source.RaiseListChangedEvents = False : _Source.List.Remove(_Hidden)
        Try
            poAction()
        Finally
            If _Hidden IsNot Nothing Then _Source.List.Insert(pnRow, _Hidden) : _Source.RaiseListChangedEvents = True
            _Hidden = Nothing
        End Try
    End Sub

    ''' <summary>Escape cancels the row being added or edited.</summary>
    Private Sub _KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode <> Keys.Escape OrElse Not _CancelRow() Then Exit Sub
        e.Handled = True
        _ShowCurrent()
    End Sub

    ''' <summary>Cancels the row being added or edited, where there is one: a new row goes, an edited one gets its values back and its lock is released.</summary>
    Friend Function _CancelRow() As Boolean
        If _EditRow < 0 OrElse (_GridMode <> R_eGridMode.Add AndAlso _GridMode <> R_eGridMode.Edit) Then Return False
        Dim leMode As R_eGridMode = _GridMode
        Dim lnRow As Integer = _EditRow
        Dim loEntity As Object = _Item(lnRow)
        CancelEdit()
        _EditRow = -1
        _Try(Sub()
                 If leMode = R_eGridMode.Add Then
                     Rows.Remove(Rows(lnRow))
                 Else
                     For Each loValue In If(_Saved, New Dictionary(Of PropertyDescriptor, Object))
                         loValue.Key.SetValue(loEntity, loValue.Value)
                     Next
                     Rows(lnRow).InvalidateRow()
                     _LockUnlock(R_eLockUnlock.Unlock, loEntity)
                 End If
             End Sub)
        _Saved = Nothing
        _SetMode(If(Rows.Count > 0, R_eGridMode.Normal, R_eGridMode.NoData))
        Return True
    End Function

    Private Sub _UserDeletingRow(sender As Object, e As GridViewRowCancelEventArgs) Handles Me.UserDeletingRow
        If e.Cancel Then Exit Sub
        ' a grid whose screen deletes nothing through it lets no row go, but for rows of a record its parent adds or edits
        If Not _Inline OrElse (R_ServiceDeleteEvent Is Nothing AndAlso Not _ParentBusy) Then e.Cancel = True : Exit Sub
        Dim loEntity As Object = e.Row.DataBoundItem
        _Try(Sub()
                 Dim llAllow As Boolean = True
                 RaiseEvent R_CheckGridDelete(loEntity, llAllow)
                 If llAllow Then RaiseEvent R_CheckDelete(loEntity, llAllow)
                 If llAllow AndAlso Not R_DisableDeleteConfirmation Then llAllow = R_RadMessageBox.Show(R_FrontEndRes._GetMessage("DeleteConfirm"), R_FrontEndRes._GetMessage("Confirm"), MessageBoxButtons.YesNo) = DialogResult.Yes
                 If llAllow Then RaiseEvent R_BeforeDelete(loEntity, llAllow)
                 If Not llAllow OrElse Not _LockUnlock(R_eLockUnlock.Lock, loEntity) Then
                     e.Cancel = True
                     Exit Sub
                 End If
                 R_RadMessageBox._Answer = DialogResult.None
                 Try
                     RaiseEvent R_ServiceDelete(loEntity)
                 Finally
                     _LockUnlock(R_eLockUnlock.Unlock, loEntity)
                 End Try
                 ' a screen that asks its own question, answered Cancel or No, deleted nothing: its row stays
                 e.Cancel = R_DisableDeleteConfirmation AndAlso (R_RadMessageBox._Answer = DialogResult.Cancel OrElse R_RadMessageBox._Answer = DialogResult.No)
             End Sub, Sub() e.Cancel = True)
    End Sub

    Private Sub _UserDeletedRow(sender As Object, e As GridViewRowEventArgs) Handles Me.UserDeletedRow
        If Not _Inline Then Exit Sub
        _SetMode(If(Rows.Count > 0, R_eGridMode.Normal, R_eGridMode.NoData))
        RaiseEvent R_AfterDelete()
    End Sub

    Private Sub _CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles Me.CellValueChanged
        If TypeOf e.Column Is GridViewCheckBoxColumn Then RaiseEvent R_CheckBoxValueChanged(CBool(If(e.Value, False)), e.Column)
    End Sub

    ''' <summary>Hands every row to R_ServiceSaveBatch.</summary>
    Friend Sub _SaveBatch()
        EndEdit()
        RaiseEvent R_ServiceSaveBatch(_BatchData)
    End Sub

    ''' <summary>After its conductor saved: the row shows the new entity, or gets it added.</summary>
    Friend Sub _FromConductor(poGridEntity As Object, plNew As Boolean)
        If _Source Is Nothing Then Exit Sub
        _Quietly(Sub()
                     If plNew Then
                         _Source.Position = _Source.Add(poGridEntity)
                     ElseIf _Source.Position >= 0 Then
                         _Source(_Source.Position) = poGridEntity
                         ' Mono's source tells no change of a List(Of T)'s item: the grid is told, so the row shows it
                         _Source.ResetItem(_Source.Position)
                     End If
                 End Sub)
        _SetMode(R_eGridMode.Normal)
    End Sub

    Friend Sub _RemoveCurrent()
        ' Mono's grid tells of a new current row only while the removed one is still there: the row now current is shown after
        If _Source IsNot Nothing AndAlso _Source.Position >= 0 Then _Quietly(Sub() _Source.RemoveCurrent())
        _SetMode(If(Rows.Count > 0, R_eGridMode.Normal, R_eGridMode.NoData))
        _ShowCurrent()
    End Sub

    ''' <summary>
    ''' No lock for rows of a record the parent adds or edits (_ParentBusy).
    ''' A row is unlocked as it was when locked: the screen makes both keys from its fields, which saving and deleting may change.
    ''' </summary>
    Private Function _LockUnlock(peLock As R_eLockUnlock, poEntity As Object) As Boolean
        Dim loForm As R_FormBase = TryCast(FindForm(), R_FormBase)
        If loForm Is Nothing OrElse _ParentBusy Then Return True
        Dim loLocked As Object = Nothing
        If poEntity IsNot Nothing AndAlso _Locked.TryGetValue(poEntity, loLocked) Then _Locked.Remove(poEntity)
        If peLock = R_eLockUnlock.Unlock Then Return loForm._LockUnlock(peLock, If(loLocked, poEntity))
        If Not loForm._LockUnlock(peLock, poEntity) Then Return False
        If poEntity IsNot Nothing Then _Locked.Add(poEntity, GetType(Object).GetMethod("MemberwiseClone", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(poEntity, Nothing))
        Return True
    End Function

    ''' <summary>Runs poAction without a change of the current row saving, showing or returning to a row.</summary>
    Private Sub _Quietly(poAction As Action)
        Dim llLoading As Boolean = _Loading
        _Loading = True
        Try
            poAction()
        Finally
            _Loading = llLoading
        End Try
    End Sub

    Private Sub _Try(poAction As Action, Optional poOnError As Action = Nothing)
        Try
            poAction()
        Catch ex As Exception
            poOnError?.Invoke()
            R_FormBase._Display(TryCast(FindForm(), R_FormBase), ex)
        End Try
    End Sub
End Class
