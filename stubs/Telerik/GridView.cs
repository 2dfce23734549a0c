// Stand-in for the Telerik WinForms control suite, written from the project's callers: RadGridView,
// a control hosting a System.Windows.Forms.DataGridView that binds the template's data source,
// adds, edits and deletes rows, and raises the grid events the screens handle.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Telerik.WinControls.Data;
using Telerik.WinControls.UI.Localization;

namespace Telerik.WinControls.UI
{
    /// <summary>A grouping written as "Field as Field format "{0}: {1}" Group By Field".</summary>
    public class GridGroupByExpression : GroupDescriptor
    {
        public GridGroupByExpression(string expression)
        {
            Expression = expression ?? "";
            int by = Expression.LastIndexOf("group by", StringComparison.OrdinalIgnoreCase);
            PropertyName = by < 0 ? Expression.Trim() : Expression.Substring(by + 8).Trim();
            int format = Expression.IndexOf("format \"", StringComparison.OrdinalIgnoreCase);
            int end = format < 0 ? -1 : Expression.IndexOf('"', format + 8);
            if (end > 0) Format = Expression.Substring(format + 8, end - format - 8);
        }
        public string Expression { get; }
    }

    /// <summary>The columns, rows, data source and switches of a grid.</summary>
    public class GridViewTemplate : ISupportInitialize
    {
        internal RadGridView Owner;
        object dataSource;
        string dataMember;
        GridViewAutoSizeColumnsMode autoSize;
        bool autoGenerate = true, allowAddNewRow = true, readOnly, allowColumnReorder = true, alternating, sorting = true, showHeaders = true;

        public GridViewTemplate() { Columns = new GridViewColumnCollection(this); Rows = new GridViewRowCollection(this); }

        public GridViewColumnCollection Columns { get; }
        public GridViewRowCollection Rows { get; }
        public GridViewRowCollection ChildRows => Rows;
        public GroupDescriptorCollection GroupDescriptors { get; } = new GroupDescriptorCollection();
        public object DataSource { get => dataSource; set { dataSource = value; Owner?.Bind(); } }
        public string DataMember { get => dataMember; set { dataMember = value; Owner?.Bind(); } }
        public bool AutoGenerateColumns { get => autoGenerate; set { autoGenerate = value; if (Owner != null) Owner.Grid.AutoGenerateColumns = Generates; } }
        public GridViewAutoSizeColumnsMode AutoSizeColumnsMode { get => autoSize; set { autoSize = value; Owner?.ApplyLayout(); } }
        public bool AllowAddNewRow { get => allowAddNewRow; set { allowAddNewRow = value; Owner?.ApplyLayout(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; Owner?.ApplyLayout(); } }
        public bool AllowColumnReorder { get => allowColumnReorder; set { allowColumnReorder = value; Owner?.ApplyLayout(); } }
        public bool EnableAlternatingRowColor { get => alternating; set { alternating = value; Owner?.ApplyLayout(); } }
        public bool EnableSorting { get => sorting; set { sorting = value; SyncColumns(); } }
        public bool ShowColumnHeaders { get => showHeaders; set { showHeaders = value; Owner?.ApplyLayout(); } }
        public bool AllowDeleteRow { get; set; } = true;
        public bool AllowEditRow { get; set; } = true;
        public bool AllowRowReorder { get; set; }
        public bool AllowColumnResize { get; set; } = true;
        public bool AutoExpandGroups { get; set; }
        public bool EnableFiltering { get; set; }
        public bool EnableGrouping { get; set; }
        public bool EnableCustomGrouping { get; set; }
        public bool EnableCustomSorting { get; set; }
        public bool EnableCustomFiltering { get; set; }
        public bool ShowFilteringRow { get; set; }
        public bool ShowGroupedColumns { get; set; }
        public bool ShowHeaderCellButtons { get; set; }

        /// <summary>Kept for the callers: the stand-in shows rows ungrouped.</summary>
        public void CollapseAllGroups() { }
        public void ExpandAllGroups() { }
        public void BestFitColumns() => Owner?.BestFitColumns();
        public void Refresh() => Owner?.RefreshData();
        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        /// <summary>Columns are made from the bound list only for a grid the designer gave no columns.</summary>
        internal bool Generates => autoGenerate && Columns.All(c => c.Adopted);
        internal IList List => dataSource == null ? null : ListBindingHelper.GetList(dataSource, dataMember) as IList;
        internal bool CanSort => dataSource == null || List is IBindingList list && list.SupportsSorting;

        /// <summary>Gives every column a column of the hosted grid, in the collection's order.</summary>
        internal void SyncColumns()
        {
            var grid = Owner?.Grid;
            if (grid == null) return;
            foreach (var c in grid.Columns.Cast<DataGridViewColumn>().ToList())
                if (c.Tag is GridViewDataColumn col && !Columns.Contains(col)) { grid.Columns.Remove(c); col.GridColumn = null; }
            foreach (var col in Columns)
            {
                if (col.GridColumn != null && col.GridColumn.DataGridView == grid) { col.Sync(); continue; }
                var c = col.CreateGridColumn();
                c.Tag = col;
                col.GridColumn = c;
                col.Apply(c);
                grid.Columns.Add(c);
            }
            var order = Columns.Select(c => c.GridColumn).ToList();
            if (!grid.Columns.Cast<DataGridViewColumn>().Where(order.Contains).SequenceEqual(order))
            {
                var source = grid.DataSource;
                if (source != null) grid.DataSource = null;
                foreach (var c in order) grid.Columns.Remove(c);
                foreach (var col in Columns) { col.GridColumn = col.CreateGridColumn(); col.GridColumn.Tag = col; col.Apply(col.GridColumn); grid.Columns.Add(col.GridColumn); }
                if (source != null) grid.DataSource = source;
            }
            Owner.FillColumns();
        }

        /// <summary>Wraps the columns the hosted grid generated itself for the bound list.</summary>
        internal void AdoptColumns()
        {
            var grid = Owner.Grid;
            foreach (var col in Columns.Where(c => c.Adopted && c.GridColumn?.DataGridView != grid).ToList()) { col.GridColumn = null; Columns.Remove(col); }
            foreach (var c in grid.Columns.Cast<DataGridViewColumn>().Where(c => c.Tag == null).ToList())
            {
                var t = Nullable.GetUnderlyingType(c.ValueType ?? typeof(string)) ?? c.ValueType ?? typeof(string);
                GridViewDataColumn col = t == typeof(bool) ? new GridViewCheckBoxColumn() : t == typeof(DateTime) ? new GridViewDateTimeColumn()
                    : t.IsPrimitive || t == typeof(decimal) ? (GridViewDataColumn)new GridViewDecimalColumn { DecimalPlaces = t == typeof(decimal) || t == typeof(double) || t == typeof(float) ? 2 : 0 }
                    : new GridViewTextBoxColumn();
                col.Adopted = col.IsAutoGenerated = true;
                col.FieldName = c.DataPropertyName;
                col.Name = c.Name;
                col.HeaderText = c.HeaderText;
                col.DataType = c.ValueType;
                c.Tag = col;
                col.GridColumn = c;
                Columns.Adopt(col);
            }
        }
    }

    /// <summary>The rows of a grid, in the order shown.</summary>
    public class GridViewRowCollection : IEnumerable<GridViewRowInfo>
    {
        readonly GridViewTemplate owner;
        internal GridViewRowCollection(GridViewTemplate owner) { this.owner = owner; }
        DataGridView Grid => owner.Owner?.Grid;
        public int Count => Grid?.Rows.Count ?? 0;
        public GridViewRowInfo this[int index] => owner.Owner.Wrap(Grid.Rows[index]);
        public int IndexOf(GridViewRowInfo row) => row?.Index ?? -1;

        /// <summary>Adds a row: a new item of the bound list, or a new unbound row.</summary>
        public GridViewRowInfo AddNew()
        {
            var grid = Grid;
            if (grid == null) return null;
            if (owner.DataSource == null) return owner.Owner.Wrap(grid.Rows[grid.Rows.Add()]);
            var list = owner.List;
            if (list == null) return null;
            object item;
            if (list is IBindingList bound && bound.AllowNew) item = bound.AddNew();
            else
            {
                item = Activator.CreateInstance(ListBindingHelper.GetListItemType(owner.DataSource, owner.DataMember));
                list.Add(item);
                owner.Owner.RefreshData();
            }
            return owner.Owner.RowFor(item);
        }

        /// <summary>Adds a row holding the values, given in column order.</summary>
        public GridViewRowInfo Add(params object[] values)
        {
            var row = AddNew();
            if (row != null) for (int i = 0; i < values.Length && i < row.Cells.Count; i++) row.Cells[i].Value = values[i];
            return row;
        }

        public void Remove(GridViewRowInfo row)
        {
            var grid = Grid;
            if (grid == null || row == null) return;
            if (row.Item != null && owner.List is IList list)
            {
                list.Remove(row.Item);
                if (!(list is IBindingList)) owner.Owner.RefreshData();
            }
            else if (row.GridRow is DataGridViewRow r) grid.Rows.Remove(r);
        }

        public void RemoveAt(int index) => Remove(this[index]);

        public void Clear()
        {
            if (owner.List is IList list) { list.Clear(); if (!(list is IBindingList)) owner.Owner.RefreshData(); }
            else Grid?.Rows.Clear();
        }

        /// <summary>Moves a row, in a bound grid by moving its item in the list.</summary>
        public void Move(int oldIndex, int newIndex)
        {
            var grid = Grid;
            if (grid == null || oldIndex == newIndex) return;
            var row = this[oldIndex];
            if (row.Item != null && owner.List is IList list)
            {
                list.RemoveAt(oldIndex);
                list.Insert(newIndex, row.Item);
                if (!(list is IBindingList)) owner.Owner.RefreshData();
                row = owner.Owner.RowFor(row.Item);
            }
            else
            {
                var r = grid.Rows[oldIndex];
                grid.Rows.RemoveAt(oldIndex);
                grid.Rows.Insert(newIndex, r);
            }
            if (row != null) owner.Owner.CurrentRow = row;
        }

        public IEnumerator<GridViewRowInfo> GetEnumerator()
        {
            var grid = Grid;
            // By index: the collection's enumerator hands out shared rows, whose Index is -1.
            var rows = grid == null ? new List<GridViewRowInfo>() : Enumerable.Range(0, grid.Rows.Count).Select(i => owner.Owner.Wrap(grid.Rows[i])).Where(r => r != null).ToList();
            return rows.GetEnumerator();
        }
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>
    /// Grid view hosting a DataGridView. The master template's DataSource is bound to it and its
    /// columns become the grid's columns. A strip above the grid ("Click here to add a new row")
    /// and AddNewRow add a row (UserAddingRow, DefaultValuesNeeded, UserAddedRow); the Delete key
    /// and DeleteCurrentRow remove the current row (UserDeletingRow, UserDeletedRow). Editing a
    /// cell is refused when the grid, the column or the cell is read-only, or AllowEditRow is off
    /// for a row other than the one just added.
    /// </summary>
    public class RadGridView : Control, ISupportInitialize
    {
        internal readonly DataGridView Grid = new DataGridView
        {
            Dock = DockStyle.Fill, SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false,
            AllowUserToAddRows = false, AllowUserToDeleteRows = false, AutoGenerateColumns = true, RowHeadersWidth = 24,
            BackgroundColor = SystemColors.Window, EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        };
        readonly Label newRowStrip = new Label { Dock = DockStyle.Top, Height = 22, TextAlign = ContentAlignment.MiddleLeft, Cursor = Cursors.Hand, BorderStyle = BorderStyle.FixedSingle };
        readonly ConditionalWeakTable<object, GridViewRowInfo> boundRows = new ConditionalWeakTable<object, GridViewRowInfo>();
        GridViewRowInfo lastRow, addedRow;
        BindingSource boundSource;
        Type boundType;
        bool fitting;
        string newRowText;

        public RadGridView()
        {
            Controls.Add(Grid);
            Controls.Add(newRowStrip);
            TableElement = new GridTableElement(Grid);
            MasterTemplate = new GridViewTemplate { Owner = this };
            newRowStrip.Click += (s, e) => AddNewRow();
            Grid.CellBeginEdit += OnGridCellBeginEdit;
            Grid.EditingControlShowing += OnGridEditingControlShowing;
            Grid.CellEndEdit += (s, e) => { var args = CellArgs(e.RowIndex, e.ColumnIndex); ActiveEditor = null; if (args != null) OnCellEndEdit(args); };
            Grid.CellValueChanged += (s, e) => { var args = CellArgs(e.RowIndex, e.ColumnIndex); if (args != null) OnCellValueChanged(args); };
            Grid.CellClick += (s, e) => { var args = CellArgs(e.RowIndex, e.ColumnIndex); if (args != null) OnCellClick(args); };
            // a click on a check box changes its cell without making it dirty in the hosted grid
            Grid.CellContentClick += (s, e) => { if (Grid.IsCurrentCellInEditMode && Grid.CurrentCell?.OwningColumn?.Tag is GridViewCheckBoxColumn) OnGridCellChanged(); };
            Grid.CellDoubleClick += (s, e) =>
            {
                var args = CellArgs(e.RowIndex, e.ColumnIndex);
                if (args == null) return;
                OnCellDoubleClick(args);
                if (!Grid.IsCurrentCellInEditMode && Grid.CurrentCell?.RowIndex == e.RowIndex && Grid.CurrentCell.ColumnIndex == e.ColumnIndex) Grid.BeginEdit(true);
            };
            Grid.CellValidating += OnGridCellValidating;
            Grid.RowValidating += (s, e) =>
            {
                var args = new RowValidatingEventArgs(RowAt(e.RowIndex));
                if (args.Row != null) OnRowValidating(args);
                e.Cancel = args.Cancel;
            };
            Grid.CurrentCellDirtyStateChanged += OnGridDirtyStateChanged;
            Grid.CurrentCellChanged += (s, e) => { CheckCurrentRow(); OnCurrentCellChanged(e); };
            Grid.SelectionChanged += (s, e) => OnSelectionChanged(e);
            Grid.DataBindingComplete += (s, e) =>
            {
                if (MasterTemplate.AutoGenerateColumns) MasterTemplate.AdoptColumns();
                OnDataBindingComplete(new GridViewBindingCompleteEventArgs(e.ListChangedType));
                FillColumns();
                CheckCurrentRow();
            };
            Grid.CellFormatting += OnGridCellFormatting;
            Grid.ColumnHeaderMouseClick += OnGridHeaderClick;
            Grid.DataError += (s, e) => e.ThrowException = false;
            Grid.KeyDown += OnGridKeyDown;
            Grid.MouseDown += OnGridMouseDown;
            Grid.KeyPress += (s, e) => OnKeyPress(e);
            Grid.KeyUp += (s, e) => OnKeyUp(e);
            Grid.Click += (s, e) => OnClick(e);
            Grid.DoubleClick += (s, e) => OnDoubleClick(e);
            Grid.Resize += (s, e) => FillColumns();
            Grid.RowsAdded += (s, e) => FillColumns();
            Grid.RowsRemoved += (s, e) => { FillColumns(); FollowRemoval(); };
            ApplyLayout();
        }

        public RootRadElement RootElement { get; } = new RootRadElement();
        /// <summary>The hosted DataGridView.</summary>
        public DataGridView GridControl => Grid;
        public GridViewTemplate MasterTemplate { get; }
        public GridTableElement TableElement { get; }
        public GridViewColumnCollection Columns => MasterTemplate.Columns;
        public GridViewRowCollection Rows => MasterTemplate.Rows;
        public GroupDescriptorCollection GroupDescriptors => MasterTemplate.GroupDescriptors;
        public object DataSource { get => MasterTemplate.DataSource; set => MasterTemplate.DataSource = value; }
        public string DataMember { get => MasterTemplate.DataMember; set => MasterTemplate.DataMember = value; }
        public bool ReadOnly { get => MasterTemplate.ReadOnly; set => MasterTemplate.ReadOnly = value; }
        public bool AllowAddNewRow { get => MasterTemplate.AllowAddNewRow; set => MasterTemplate.AllowAddNewRow = value; }
        public bool AllowDeleteRow { get => MasterTemplate.AllowDeleteRow; set => MasterTemplate.AllowDeleteRow = value; }
        public bool AllowEditRow { get => MasterTemplate.AllowEditRow; set => MasterTemplate.AllowEditRow = value; }
        public bool AutoGenerateColumns { get => MasterTemplate.AutoGenerateColumns; set => MasterTemplate.AutoGenerateColumns = value; }
        public GridViewAutoSizeColumnsMode AutoSizeColumnsMode { get => MasterTemplate.AutoSizeColumnsMode; set => MasterTemplate.AutoSizeColumnsMode = value; }
        public bool EnableFiltering { get => MasterTemplate.EnableFiltering; set => MasterTemplate.EnableFiltering = value; }
        public bool EnableGrouping { get => MasterTemplate.EnableGrouping; set => MasterTemplate.EnableGrouping = value; }
        public bool EnableSorting { get => MasterTemplate.EnableSorting; set => MasterTemplate.EnableSorting = value; }
        public bool EnableCustomGrouping { get => MasterTemplate.EnableCustomGrouping; set => MasterTemplate.EnableCustomGrouping = value; }
        public bool EnableCustomSorting { get => MasterTemplate.EnableCustomSorting; set => MasterTemplate.EnableCustomSorting = value; }
        public bool ShowFilteringRow { get => MasterTemplate.ShowFilteringRow; set => MasterTemplate.ShowFilteringRow = value; }
        public bool ShowHeaderCellButtons { get => MasterTemplate.ShowHeaderCellButtons; set => MasterTemplate.ShowHeaderCellButtons = value; }
        public bool ShowGroupPanel { get; set; }
        public bool EnableFastScrolling { get; set; }
        /// <summary>Text of the add-row strip; by default the localization provider's.</summary>
        public string NewRowText { get => newRowText; set { newRowText = value; ApplyLayout(); } }

        public GridViewRowInfo CurrentRow { get => Wrap(Grid.CurrentRow); set => SetCurrent(value, CurrentColumn); }
        public GridViewDataColumn CurrentColumn { get => Grid.CurrentCell?.OwningColumn?.Tag as GridViewDataColumn; set => SetCurrent(CurrentRow, value); }
        /// <summary>The current row's cell of the current column; setting it moves the current row and column.</summary>
        public GridViewCellInfo CurrentCell { get => CurrentRow?.Cells[CurrentColumn]; set => SetCurrent(value?.RowInfo, value?.ColumnInfo); }
        public BaseGridEditor ActiveEditor { get; private set; }
        public bool IsInEditMode => Grid.IsCurrentCellInEditMode;
        public bool BeginEdit(bool selectAll = true) => Grid.BeginEdit(selectAll);
        public bool EndEdit() => !Grid.IsCurrentCellInEditMode || Grid.EndEdit();
        public bool CancelEdit() => Grid.CancelEdit();
        public void BestFitColumns() { if (MasterTemplate.AutoSizeColumnsMode != GridViewAutoSizeColumnsMode.Fill) Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        // Each event is raised through its protected virtual On... method, which a derived grid may override.
        public event EventHandler<CurrentRowChangedEventArgs> CurrentRowChanged;
        protected virtual void OnCurrentRowChanged(CurrentRowChangedEventArgs e) => CurrentRowChanged?.Invoke(this, e);
        public event EventHandler CurrentCellChanged;
        protected virtual void OnCurrentCellChanged(EventArgs e) => CurrentCellChanged?.Invoke(this, e);
        public event EventHandler<GridViewCellCancelEventArgs> CellBeginEdit;
        protected virtual void OnCellBeginEdit(GridViewCellCancelEventArgs e) => CellBeginEdit?.Invoke(this, e);
        public event EventHandler<GridViewCellEventArgs> CellEditorInitialized;
        protected virtual void OnCellEditorInitialized(GridViewCellEventArgs e) => CellEditorInitialized?.Invoke(this, e);
        public event EventHandler<GridViewCellEventArgs> CellEndEdit;
        protected virtual void OnCellEndEdit(GridViewCellEventArgs e) => CellEndEdit?.Invoke(this, e);
        public event EventHandler<GridViewCellEventArgs> CellValueChanged;
        /// <summary>The sender is the cell whose value changed (programs read its ColumnInfo).</summary>
        protected virtual void OnCellValueChanged(GridViewCellEventArgs e) => CellValueChanged?.Invoke((object)e.Row?.Cells[e.Column] ?? this, e);
        public event EventHandler<GridViewCellEventArgs> CellClick;
        protected virtual void OnCellClick(GridViewCellEventArgs e) => CellClick?.Invoke(this, e);
        public event EventHandler<GridViewCellEventArgs> CellDoubleClick;
        protected virtual void OnCellDoubleClick(GridViewCellEventArgs e) => CellDoubleClick?.Invoke(this, e);
        public event EventHandler<CellValidatingEventArgs> CellValidating;
        protected virtual void OnCellValidating(CellValidatingEventArgs e) => CellValidating?.Invoke(this, e);
        public event EventHandler<RowValidatingEventArgs> RowValidating;
        protected virtual void OnRowValidating(RowValidatingEventArgs e) => RowValidating?.Invoke(this, e);
        public event EventHandler<EditorRequiredEventArgs> EditorRequired;
        protected virtual void OnEditorRequired(EditorRequiredEventArgs e) => EditorRequired?.Invoke(this, e);
        public event EventHandler<RowFormattingEventArgs> RowFormatting;
        protected virtual void OnRowFormatting(RowFormattingEventArgs e) => RowFormatting?.Invoke(this, e);
        public event EventHandler<CellFormattingEventArgs> CellFormatting;
        protected virtual void OnCellFormatting(CellFormattingEventArgs e) => CellFormatting?.Invoke(this, e);
        public event EventHandler<GridViewBindingCompleteEventArgs> DataBindingComplete;
        protected virtual void OnDataBindingComplete(GridViewBindingCompleteEventArgs e) => DataBindingComplete?.Invoke(this, e);
        public event EventHandler<GridViewRowCancelEventArgs> UserAddingRow;
        protected virtual void OnUserAddingRow(GridViewRowCancelEventArgs e) => UserAddingRow?.Invoke(this, e);
        public event EventHandler<GridViewRowEventArgs> DefaultValuesNeeded;
        protected virtual void OnDefaultValuesNeeded(GridViewRowEventArgs e) => DefaultValuesNeeded?.Invoke(this, e);
        public event EventHandler<GridViewRowEventArgs> UserAddedRow;
        protected virtual void OnUserAddedRow(GridViewRowEventArgs e) => UserAddedRow?.Invoke(this, e);
        public event EventHandler<GridViewRowCancelEventArgs> UserDeletingRow;
        protected virtual void OnUserDeletingRow(GridViewRowCancelEventArgs e) => UserDeletingRow?.Invoke(this, e);
        public event EventHandler<GridViewRowEventArgs> UserDeletedRow;
        protected virtual void OnUserDeletedRow(GridViewRowEventArgs e) => UserDeletedRow?.Invoke(this, e);
        /// <summary>Raised while a cell's editor value changes, before it is committed.</summary>
        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) => ValueChanged?.Invoke(this, e);
        public event EventHandler SelectionChanged;
        protected virtual void OnSelectionChanged(EventArgs e) => SelectionChanged?.Invoke(this, e);

        /// <summary>Adds a row as the add-row strip does; null when refused or cancelled.</summary>
        public GridViewRowInfo AddNewRow()
        {
            // The current row is left first, so that it is committed; a refusal keeps it current and adds none.
            if (!Enabled || ReadOnly || !AllowAddNewRow || !EndEdit() || !LeaveRow(null)) return null;
            var adding = new GridViewRowCancelEventArgs();
            OnUserAddingRow(adding);
            if (adding.Cancel) return null;
            var row = Rows.AddNew();
            if (row == null) return null;
            addedRow = row;
            OnDefaultValuesNeeded(new GridViewRowEventArgs(row));
            // Added before it becomes current, so the blank row is never shown as a record.
            OnUserAddedRow(new GridViewRowEventArgs(row));
            if (row.Index < 0) return null;
            var first = Columns.FirstOrDefault(c => c.IsVisible && !c.ReadOnly && !row.Cells[c].ReadOnly);
            SetCurrent(row, first);
            lastRow = row;
            addedRow = row;
            Grid.Focus();
            return row;
        }

        /// <summary>Deletes the current row as the Delete key does; false when refused or cancelled.</summary>
        public bool DeleteCurrentRow()
        {
            var row = CurrentRow;
            if (row == null || ReadOnly || !AllowDeleteRow) return false;
            var deleting = new GridViewRowCancelEventArgs(row);
            OnUserDeletingRow(deleting);
            if (deleting.Cancel) return false;
            Grid.CancelEdit();
            Rows.Remove(row);
            OnUserDeletedRow(new GridViewRowEventArgs(row));
            return true;
        }

        internal GridViewRowInfo Wrap(DataGridViewRow r)
        {
            if (r == null || r.Index < 0 || r.IsNewRow) return null;
            var item = r.DataBoundItem;
            if (item != null)
            {
                var bound = boundRows.GetValue(item, k => new GridViewDataRowInfo(MasterTemplate, k));
                bound.Row = r;
                return bound;
            }
            if (!(r.Tag is GridViewRowInfo info)) r.Tag = info = new GridViewDataRowInfo(MasterTemplate) { Row = r };
            return info;
        }

        internal GridViewRowInfo RowFor(object item)
        {
            foreach (DataGridViewRow r in Grid.Rows) if (r.DataBoundItem == item) return Wrap(r);
            return null;
        }

        GridViewRowInfo RowAt(int index) => index >= 0 && index < Grid.Rows.Count ? Wrap(Grid.Rows[index]) : null;

        GridViewCellEventArgs CellArgs(int rowIndex, int columnIndex)
        {
            var row = RowAt(rowIndex);
            var col = columnIndex >= 0 && columnIndex < Grid.Columns.Count ? Grid.Columns[columnIndex].Tag as GridViewDataColumn : null;
            return row == null || col == null ? null : new GridViewCellEventArgs(row, col, ActiveEditor);
        }

        /// <summary>
        /// Asks whether the current row may be left for another (RowValidating, after the cell being edited is
        /// committed, as a click on another row does); false when that is refused.
        /// </summary>
        bool LeaveRow(GridViewRowInfo next)
        {
            var row = CurrentRow;
            if (row == null || row == next) return true;
            if (Grid.IsCurrentCellInEditMode && !Grid.EndEdit()) return false;
            var args = new RowValidatingEventArgs(row);
            OnRowValidating(args);
            return !args.Cancel;
        }

        void SetCurrent(GridViewRowInfo row, GridViewDataColumn column)
        {
            if (!LeaveRow(row)) return;
            var r = row?.GridRow;
            try
            {
                if (r == null) { Grid.CurrentCell = null; return; }
                var c = column?.GridColumn;
                // the first visible column (Mono's GetFirstColumn finds no column by its Visible state)
                if (c == null || !c.Visible) c = Grid.Columns.Cast<DataGridViewColumn>().Where(x => x.Visible).OrderBy(x => x.DisplayIndex).FirstOrDefault();
                if (c != null && r.Visible) Grid.CurrentCell = r.Cells[c.Index];
            }
            catch (InvalidOperationException) { }
        }

        /// <summary>
        /// Mono's grid makes the next row current while the removed one is still there, and keeps that row's old index as
        /// its current cell's address and its source's position, one past the row it shows after: both go back to the row
        /// shown, which is then the current row here too, so the next click or key moves from it.
        /// </summary>
        void FollowRemoval()
        {
            var r = Grid.CurrentRow;
            if (r == null || Grid.CurrentCellAddress.Y == r.Index) return;
            Grid.CurrentCell = Grid.CurrentCell;
            if (Grid.DataSource != null && Grid.BindingContext?[Grid.DataSource, Grid.DataMember] is CurrencyManager manager) manager.Position = r.Index;
            CheckCurrentRow();
        }

        /// <summary>
        /// Raises CurrentRowChanged. A row being added that a click or a key left (Mono's grid validates no row) is
        /// validated first, as the real grid does: refused, it stays the row being added and becomes current again.
        /// </summary>
        void CheckCurrentRow()
        {
            var row = CurrentRow;
            if (row == lastRow) return;
            var old = lastRow;
            lastRow = row;
            if (old != null && old == addedRow && old.Index >= 0)
            {
                var leaving = new RowValidatingEventArgs(old);
                OnRowValidating(leaving);
                if (leaving.Cancel) { lastRow = old; if (IsHandleCreated) BeginInvoke((MethodInvoker)(() => SetCurrent(old, CurrentColumn))); return; }
            }
            if (row != addedRow) addedRow = null;
            OnCurrentRowChanged(new CurrentRowChangedEventArgs(old, row));
        }

        internal void Bind()
        {
            if (boundSource != null) boundSource.DataSourceChanged -= OnSourceChanged;
            var source = MasterTemplate.DataSource as BindingSource;
            // heard before the hosted grid, which hears of its source's lists from the time it binds
            if (source != null && source != boundSource) source.CurrencyManager.ListChanged += OnSourceListChanged;
            boundSource = source;
            boundType = boundSource == null ? null : ListBindingHelper.GetListItemType(boundSource.List);
            if (boundSource != null) boundSource.DataSourceChanged += OnSourceChanged;
            Grid.AutoGenerateColumns = MasterTemplate.Generates;
            Grid.DataMember = MasterTemplate.DataMember ?? "";
            Grid.DataSource = MasterTemplate.DataSource;
            MasterTemplate.SyncColumns();
        }

        static readonly FieldInfo listPosition = typeof(CurrencyManager).GetField("listposition", BindingFlags.NonPublic | BindingFlags.Instance);

        /// <summary>
        /// Mono's source given a shorter list tells of it while its position is still past the list's end, and the hosted
        /// grid then moves to a row it no longer has: the position goes back into the list first, as .NET has it.
        /// </summary>
        void OnSourceListChanged(object sender, ListChangedEventArgs e)
        {
            var manager = (CurrencyManager)sender;
            if (manager.Position >= manager.Count) listPosition.SetValue(manager, manager.Count > 0 ? 0 : -1);
        }

        /// <summary>
        /// Mono's DataGridView binds its columns only when its DataSource is set, and finds a column's field by its
        /// place among the properties of the items it was bound to: when the source's list comes with another item
        /// type (a source given none in its designer), the grid is bound again, so its columns read the items.
        /// </summary>
        void OnSourceChanged(object sender, EventArgs e)
        {
            if (ListBindingHelper.GetListItemType(boundSource.List) == boundType) return;
            Grid.DataSource = null;
            Bind();
        }

        internal void RefreshData()
        {
            var source = MasterTemplate.DataSource;
            if (source != null && BindingContext != null && !(source is BindingSource)) ((CurrencyManager)BindingContext[source, MasterTemplate.DataMember ?? ""]).Refresh();
            else if (source is BindingSource bs) bs.ResetBindings(false);
            Grid.Invalidate();
        }

        internal void ApplyLayout()
        {
            var t = MasterTemplate;
            if (t == null) return;
            var mode = t.AutoSizeColumnsMode;
            Grid.AutoSizeColumnsMode = mode == GridViewAutoSizeColumnsMode.HeaderCells ? DataGridViewAutoSizeColumnsMode.ColumnHeader
                : mode == GridViewAutoSizeColumnsMode.AllCells ? DataGridViewAutoSizeColumnsMode.AllCells
                : mode == GridViewAutoSizeColumnsMode.DisplayedCells ? DataGridViewAutoSizeColumnsMode.DisplayedCells : DataGridViewAutoSizeColumnsMode.None;
            Grid.AllowUserToOrderColumns = t.AllowColumnReorder;
            Grid.AlternatingRowsDefaultCellStyle.BackColor = t.EnableAlternatingRowColor ? Color.FromArgb(240, 244, 250) : Color.Empty;
            Grid.ColumnHeadersVisible = t.ShowColumnHeaders;
            newRowStrip.Visible = t.AllowAddNewRow && !t.ReadOnly;
            newRowStrip.Text = newRowText ?? RadGridLocalizationProvider.CurrentProvider.GetLocalizedString("AddNewRowString");
            FillColumns();
        }

        /// <summary>In Fill mode shares the grid's width among the visible columns by their Width.</summary>
        internal void FillColumns()
        {
            if (MasterTemplate?.AutoSizeColumnsMode != GridViewAutoSizeColumnsMode.Fill || fitting) return;
            var columns = MasterTemplate.Columns.Where(c => c.IsVisible && c.GridColumn?.DataGridView == Grid).ToList();
            int width = Grid.ClientSize.Width - (Grid.RowHeadersVisible ? Grid.RowHeadersWidth : 0) - 3
                - (Grid.Controls.OfType<VScrollBar>().Any(v => v.Visible) ? SystemInformation.VerticalScrollBarWidth : 0);
            double total = columns.Sum(c => Math.Max(1, c.Weight));
            if (width <= 0 || columns.Count == 0) return;
            fitting = true;
            try { foreach (var c in columns) c.GridColumn.Width = Math.Max(c.GridColumn.MinimumWidth, (int)(width * Math.Max(1, c.Weight) / total)); }
            finally { fitting = false; }
        }

        internal static object GetValue(GridViewRowInfo row, GridViewDataColumn column)
        {
            var item = row.Item;
            var prop = item == null || column.FieldName.Length == 0 ? null : TypeDescriptor.GetProperties(item).Find(column.FieldName, true);
            if (prop != null) return prop.GetValue(item);
            var r = row.GridRow;
            var c = column.GridColumn;
            return r == null || c == null ? null : r.Cells[c.Index].Value;
        }

        internal static void SetValue(GridViewRowInfo row, GridViewDataColumn column, object value)
        {
            var item = row.Item;
            var prop = item == null || column.FieldName.Length == 0 ? null : TypeDescriptor.GetProperties(item).Find(column.FieldName, true);
            var type = prop?.PropertyType ?? column.GridColumn?.ValueType ?? column.DataType;
            if (type != null) value = ChangeType(value, type);
            var r = row.GridRow;
            var c = column.GridColumn;
            if (r != null && c != null)
            {
                r.Cells[c.Index].Value = value;
                var grid = r.DataGridView;
                if (grid.IsCurrentCellInEditMode && grid.CurrentCell == r.Cells[c.Index]) grid.RefreshEdit();
            }
            if (prop != null && !prop.IsReadOnly && !Equals(prop.GetValue(item), value)) prop.SetValue(item, value);
        }

        /// <summary>Converts a value to a type: blank text or null is null (or the type's default), numbers parse with thousands.</summary>
        internal static object ChangeType(object value, Type type)
        {
            var t = Nullable.GetUnderlyingType(type) ?? type;
            bool blank = value == null || value is DBNull || value is string s && s.Trim().Length == 0 && t != typeof(string);
            if (blank) return t.IsValueType && Nullable.GetUnderlyingType(type) == null ? Activator.CreateInstance(t) : null;
            if (t.IsInstanceOfType(value) || t == typeof(object)) return value;
            try
            {
                if (value is string text)
                {
                    if (t == typeof(DateTime)) return DateTime.Parse(text.Trim(), CultureInfo.CurrentCulture);
                    if (t.IsPrimitive && t != typeof(bool) && t != typeof(char) || t == typeof(decimal)) value = decimal.Parse(text, NumberStyles.Any, CultureInfo.CurrentCulture);
                }
                return t.IsEnum ? Enum.ToObject(t, value) : Convert.ChangeType(value, t, CultureInfo.CurrentCulture);
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException)
            {
                var converter = TypeDescriptor.GetConverter(t);
                return converter.CanConvertFrom(value.GetType()) ? converter.ConvertFrom(null, CultureInfo.CurrentCulture, value) : value;
            }
        }

        void OnGridCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var col = e.ColumnIndex >= 0 ? Grid.Columns[e.ColumnIndex].Tag as GridViewDataColumn : null;
            if (row == null || col == null) return;
            if (ReadOnly || col.ReadOnly || row.Cells[col].ReadOnly || !AllowEditRow && row != addedRow) { e.Cancel = true; return; }
            ActiveEditor = new BaseGridEditor(Grid, new GridCellElement(row, col));
            var required = new EditorRequiredEventArgs(Grid.Columns[e.ColumnIndex].CellTemplate?.EditType);
            OnEditorRequired(required);
            var args = new GridViewCellCancelEventArgs(row, col, ActiveEditor) { Cancel = required.Cancel };
            if (!args.Cancel) OnCellBeginEdit(args);
            if (args.Cancel) { e.Cancel = true; ActiveEditor = null; }
        }

        void OnGridEditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            var col = Grid.CurrentCell?.OwningColumn?.Tag as GridViewDataColumn;
            if (e.Control is TextBox box)
            {
                box.CharacterCasing = col is GridViewTextBoxColumn text ? text.CharacterCasing : CharacterCasing.Normal;
                box.AcceptsReturn = col is GridViewTextBoxColumn multi && multi.Multiline && multi.AcceptsReturn;
                box.KeyPress -= OnGridNumberKeyPress;
                box.KeyPress += OnGridNumberKeyPress;
            }
            if (ActiveEditor != null) ActiveEditor.EditorControl = e.Control;
            var args = CellArgs(Grid.CurrentCell?.RowIndex ?? -1, Grid.CurrentCell?.ColumnIndex ?? -1);
            if (args != null) OnCellEditorInitialized(args);
        }

        /// <summary>A number cell's editor, as the spin editor, takes digits, the decimal and group separators and the minus sign only.</summary>
        void OnGridNumberKeyPress(object sender, KeyPressEventArgs e)
        {
            var f = CultureInfo.CurrentCulture.NumberFormat;
            if (Grid.CurrentCell?.OwningColumn?.Tag is GridViewDecimalColumn && !char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar)
                && (f.NumberDecimalSeparator + f.NumberGroupSeparator + f.NegativeSign).IndexOf(e.KeyChar) < 0) e.Handled = true;
        }

        void OnGridDirtyStateChanged(object sender, EventArgs e)
        {
            if (Grid.IsCurrentCellDirty) OnGridCellChanged();
        }

        /// <summary>The edited cell's value changed: a check box whose column commits on a change commits.</summary>
        void OnGridCellChanged()
        {
            OnValueChanged(EventArgs.Empty);
            if (Grid.CurrentCell?.OwningColumn?.Tag is GridViewCheckBoxColumn check && check.EditMode != EditMode.OnValidate)
                Grid.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }

        void OnGridCellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var col = e.ColumnIndex >= 0 ? Grid.Columns[e.ColumnIndex].Tag as GridViewDataColumn : null;
            if (row == null || col == null) return;
            var args = new CellValidatingEventArgs(row, col, e.FormattedValue, row.Cells[col].Value);
            OnCellValidating(args);
            e.Cancel = args.Cancel;
        }

        void OnGridCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var col = e.ColumnIndex >= 0 ? Grid.Columns[e.ColumnIndex].Tag as GridViewDataColumn : null;
            if (row == null || col == null) return;
            var text = col.FormatValue(e.Value);
            if (text != null) { e.Value = text; e.FormattingApplied = true; }
            var cell = row.FindCell(col);
            if (cell != null && cell.HasStyle) ApplyStyle(e.CellStyle, cell.Style.ForeColor, cell.Style.BackColor, cell.Style.Font);
            var rowElement = row.Element ?? (row.Element = new GridRowElement(row));
            rowElement.Reset();
            OnRowFormatting(new RowFormattingEventArgs(rowElement));
            ApplyStyle(e.CellStyle, rowElement.ForeColor, rowElement.BackColor, rowElement.Font);
            var cellElement = new GridCellElement(row, col);
            OnCellFormatting(new CellFormattingEventArgs(cellElement));
            ApplyStyle(e.CellStyle, cellElement.ForeColor, cellElement.BackColor, cellElement.Font);
        }

        static void ApplyStyle(DataGridViewCellStyle style, Color fore, Color back, Font font)
        {
            if (!fore.IsEmpty) style.ForeColor = style.SelectionForeColor = fore;
            if (!back.IsEmpty) style.BackColor = back;
            if (font != null) style.Font = font;
        }

        void OnGridHeaderClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (!(Grid.Columns[e.ColumnIndex].Tag is GridViewCheckBoxColumn check) || !check.EnableHeaderCheckBox || ReadOnly) return;
            EndEdit();
            var rows = Rows.ToList();
            bool value = !rows.All(r => Equals(ChangeType(r.Cells[check].Value, typeof(bool)), true));
            foreach (var row in rows) if (!row.Cells[check].ReadOnly) row.Cells[check].Value = value;
        }

        void OnGridKeyDown(object sender, KeyEventArgs e)
        {
            OnKeyDown(e);
            if (e.Handled || e.KeyCode != Keys.Delete || Grid.IsCurrentCellInEditMode) return;
            e.Handled = DeleteCurrentRow();
            // the confirmation took the focus: the grid takes it back for the next key
            Grid.Focus();
        }

        /// <summary>
        /// A click gives the grid the keyboard, as the real grid takes it (also in a window that is not the active one);
        /// a click on a row's header makes that row current, so that Delete removes the row selected.
        /// </summary>
        void OnGridMouseDown(object sender, MouseEventArgs e)
        {
            if (!Grid.ContainsFocus) Grid.Focus();
            var hit = Grid.HitTest(e.X, e.Y);
            if (hit.Type == DataGridViewHitTestType.RowHeader && RowAt(hit.RowIndex) is GridViewRowInfo row) SetCurrent(row, CurrentColumn);
        }

        /// <summary>Escape in a cell's editor drops what was typed there and goes on to KeyDown, as Escape on the grid does.</summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData != Keys.Escape || !Grid.IsCurrentCellInEditMode) return base.ProcessCmdKey(ref msg, keyData);
            Grid.CancelEdit();
            Grid.EndEdit();
            ActiveEditor = null;
            Grid.Focus();
            OnKeyDown(new KeyEventArgs(keyData));
            return true;
        }

        /// <summary>Up and Down while a drop-down cell's editor is open choose within its list, and the row stays.</summary>
        protected override bool ProcessKeyPreview(ref Message m)
        {
            var key = (Keys)m.WParam.ToInt32() | ModifierKeys;
            if (m.Msg != 0x100 || key != Keys.Up && key != Keys.Down || !Grid.IsCurrentCellInEditMode || !(Grid.EditingControl is ComboBox box)) return base.ProcessKeyPreview(ref m);
            if (box.Items.Count > 0) box.SelectedIndex = key == Keys.Up ? Math.Max(box.SelectedIndex - 1, 0) : Math.Min(box.SelectedIndex + 1, box.Items.Count - 1);
            return true;
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Grid.Focus(); }
    }
}
