// Stand-in for the Telerik WinForms control suite, written from the project's callers: the form,
// buttons, labels, check boxes, text editors, pickers, drop-down lists, group box, panel, page view,
// progress bar and list view, each built on the matching System.Windows.Forms control.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.UI.Data;

namespace Telerik.WinControls.UI
{
    public class RadForm : Form, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RadButton : Button, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public ContentAlignment ImageAlignment { get => ImageAlign; set => ImageAlign = value; }
        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }
        /// <summary>Clicks the button, a hidden one too (programs open pop-ups through hidden buttons).</summary>
        public new void PerformClick() => OnClick(EventArgs.Empty);
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RadLabel : Label, ISupportInitialize
    {
        /// <summary>
        /// Mono's Label draws its text with StringFormatFlags.LineLimit, which leaves out a line taller than the label
        /// (a large font in a label of fixed height shows nothing); the label shows what fits, as the real control does.
        /// </summary>
        public RadLabel()
        {
            AutoSize = true;
            if (typeof(Label).GetField("string_format", BindingFlags.NonPublic | BindingFlags.Instance)?.GetValue(this) is StringFormat format)
                format.FormatFlags &= ~StringFormatFlags.LineLimit;
        }
        public RootRadElement RootElement { get; } = new RootRadElement();
        public bool BorderVisible { get => BorderStyle != BorderStyle.None; set => BorderStyle = value ? BorderStyle.FixedSingle : BorderStyle.None; }
        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    static class Toggle
    {
        internal static ToggleState From(CheckState s) => s == CheckState.Checked ? ToggleState.On : s == CheckState.Indeterminate ? ToggleState.Indeterminate : ToggleState.Off;
        internal static CheckState To(ToggleState s) => s == ToggleState.On ? CheckState.Checked : s == ToggleState.Indeterminate ? CheckState.Indeterminate : CheckState.Unchecked;
    }

    public class RadCheckBox : CheckBox, ISupportInitialize
    {
        /// <summary>Sized to its text unless the designer says AutoSize = False, as the real control (and RadLabel, RadRadioButton).</summary>
        public RadCheckBox() { AutoSize = true; }
        public RootRadElement RootElement { get; } = new RootRadElement();
        public ToggleState ToggleState { get => Toggle.From(CheckState); set => CheckState = Toggle.To(value); }
        public bool IsChecked { get => Checked; set => Checked = value; }
        /// <summary>Set through CheckState, so CheckStateChanged follows as well (Mono raises only CheckedChanged).</summary>
        public new bool Checked { get => base.Checked; set => CheckState = value ? CheckState.Checked : CheckState.Unchecked; }
        ToggleState last;
        public event EventHandler IsCheckedChanged;
        public event EventHandler<StateChangedEventArgs> ToggleStateChanged;
        protected override void OnCheckedChanged(EventArgs e) { base.OnCheckedChanged(e); IsCheckedChanged?.Invoke(this, e); RaiseToggle(); }
        protected override void OnCheckStateChanged(EventArgs e) { base.OnCheckStateChanged(e); RaiseToggle(); }
        void RaiseToggle()
        {
            if (last == ToggleState) return;
            last = ToggleState;
            ToggleStateChanged?.Invoke(this, new StateChangedEventArgs(last));
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RadRadioButton : RadioButton, ISupportInitialize
    {
        public RadRadioButton() { AutoSize = true; }
        public RootRadElement RootElement { get; } = new RootRadElement();
        public ToggleState ToggleState { get => Checked ? ToggleState.On : ToggleState.Off; set => Checked = value == ToggleState.On; }
        public CheckState CheckState { get => Checked ? CheckState.Checked : CheckState.Unchecked; set => Checked = value == CheckState.Checked; }
        public bool IsChecked { get => Checked; set => Checked = value; }
        public event EventHandler IsCheckedChanged;
        public event EventHandler<StateChangedEventArgs> ToggleStateChanged;
        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            IsCheckedChanged?.Invoke(this, e);
            ToggleStateChanged?.Invoke(this, new StateChangedEventArgs(ToggleState));
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    /// <summary>Text box; TextChanging is raised before TextChanged and a cancel restores the old text.</summary>
    public class RadTextBox : TextBox, ISupportInitialize
    {
        string lastText = "";
        bool reverting;
        public RootRadElement RootElement { get; } = new RootRadElement();
        /// <summary>Hint text for an empty box; kept only.</summary>
        public string NullText { get; set; }
        public event EventHandler<TextChangingEventArgs> TextChanging;
        protected override void OnTextChanged(EventArgs e)
        {
            if (reverting) return;
            var args = new TextChangingEventArgs(lastText, Text);
            TextChanging?.Invoke(this, args);
            if (args.Cancel) { reverting = true; Text = lastText; reverting = false; return; }
            lastText = Text;
            base.OnTextChanged(e);
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    /// <summary>Free-text box with a typed Value: the text read back in the type of the last value set, as a Decimal when it is a number of no such type (88.5 after 100), and that value while the text is no number at all (a minus sign alone).</summary>
    public class RadMaskedEditBox : TextBox, ISupportInitialize
    {
        object value;
        public RootRadElement RootElement { get; } = new RootRadElement();
        public string Mask { get; set; }
        public event EventHandler ValueChanged;
        public object Value
        {
            get
            {
                string text = Text;
                if (text.Length == 0) return null;
                if (value == null || value is string) return text;
                if (Convert.ToString(value, CultureInfo.CurrentCulture) == text) return value;
                try { return Convert.ChangeType(text, value.GetType(), CultureInfo.CurrentCulture); } catch (Exception) { return decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, out var number) ? number : value; }
            }
            set { this.value = value is DBNull ? null : value; Text = Convert.ToString(this.value, CultureInfo.CurrentCulture) ?? ""; }
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); ValueChanged?.Invoke(this, e); }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    /// <summary>
    /// Number box with arrows. A value outside Minimum..Maximum takes the nearest bound. A click on the arrows takes
    /// the focus and a typed number is taken on leaving the box as well (Mono takes it on Enter or a click
    /// elsewhere, not on Tab), so the binding writes the stepped or typed value when the box is left; a box only
    /// entered and left keeps its value, not the rounded text it shows (2222.4 shown as 2,222).
    /// </summary>
    public class RadSpinEditor : NumericUpDown
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public new decimal Value { get => base.Value; set => base.Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        protected override void OnValidating(CancelEventArgs e) { if (UserEdit) ValidateEditText(); base.OnValidating(e); }
        /// <summary>Mono leaves ChangingText set when the text shown stays the same, so the next typed change would not count as the user's.</summary>
        protected override void UpdateEditText() { base.UpdateEditText(); ChangingText = false; }
        public override void UpButton() { if (!ContainsFocus) Focus(); base.UpButton(); }
        public override void DownButton() { if (!ContainsFocus) Focus(); base.DownButton(); }
    }

    /// <summary>
    /// A date box that can also hold no date: the value shows in a text box in the picker's format (NullText while
    /// none is held); a date typed there is taken on Enter or on leaving the box (an empty box holds none), and the
    /// arrow (or F4) drops down a calendar (a time picker: a list of times) whose pick is taken at once. A value
    /// outside the calendar's range (such as DateTime.MinValue) or null empties the picker.
    /// </summary>
    public class RadDateTimePickerBase : UserControl, ISupportInitialize
    {
        readonly TextBox box = new TextBox { Dock = DockStyle.Fill };
        readonly ToolStripDropDown popup = new ToolStripDropDown { Padding = Padding.Empty };
        DateTime value = DateTime.Today, minDate = DateTimePicker.MinimumDateTime, maxDate = DateTimePicker.MaximumDateTime;
        bool isNull = true;
        DateTimePickerFormat format = DateTimePickerFormat.Short;
        string customFormat, nullText = "";

        public RadDateTimePickerBase()
        {
            var arrow = new Button { Text = "v", Dock = DockStyle.Right, Width = 18, TabStop = false };
            Controls.Add(box);
            Controls.Add(arrow);
            Height = box.PreferredHeight;
            arrow.Click += (s, e) => ShowPopup();
            box.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) Commit();
                else if (e.KeyCode == Keys.F4 || e.Alt && e.KeyCode == Keys.Down) ShowPopup();
                OnKeyDown(e);
            };
            box.Enter += (s, e) => { if (isNull) { box.Text = ""; box.ForeColor = SystemColors.WindowText; } else box.SelectAll(); };
            box.Leave += (s, e) => { Commit(); ShowValue(); };
            ShowValue();
        }

        public RootRadElement RootElement { get; } = new RootRadElement();
        public event EventHandler ValueChanged;
        public event EventHandler NullableValueChanged;
        public DateTime? NullableValue { get => isNull ? (DateTime?)null : value; set => SetValue(value); }
        public void SetToNullValue() => SetValue(null);
        public string NullText { get => nullText; set { nullText = value ?? ""; ShowValue(); } }
        public DateTimePickerFormat Format { get => format; set { format = value; ShowValue(); } }
        /// <summary>A .NET date format; a "{0:...}" wrapper is taken off.</summary>
        public string CustomFormat
        {
            get => customFormat;
            set
            {
                customFormat = value != null && value.StartsWith("{0:") && value.EndsWith("}") ? value.Substring(3, value.Length - 4).Trim() : value;
                ShowValue();
            }
        }
        public DateTime MinDate { get => minDate; set { minDate = Clamp(value); if (maxDate < minDate) maxDate = minDate; } }
        public DateTime MaxDate { get => maxDate; set { maxDate = Clamp(value); if (minDate > maxDate) minDate = maxDate; } }
        public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;
        public override string Text { get => isNull ? "" : value.ToString(Pattern, Culture); set { if (DateTime.TryParse(value, out var d)) SetValue(d); } }
        public new bool Focus() => box.Focus();
        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        protected virtual bool IsTime => format == DateTimePickerFormat.Time;
        string Pattern => format == DateTimePickerFormat.Custom && !string.IsNullOrEmpty(customFormat) ? customFormat
                        : format == DateTimePickerFormat.Long ? Culture.DateTimeFormat.LongDatePattern
                        : format == DateTimePickerFormat.Time ? Culture.DateTimeFormat.ShortTimePattern : Culture.DateTimeFormat.ShortDatePattern;

        static DateTime Clamp(DateTime d) => d < DateTimePicker.MinimumDateTime ? DateTimePicker.MinimumDateTime : d > DateTimePicker.MaximumDateTime ? DateTimePicker.MaximumDateTime : d;

        /// <summary>The binding writes the value on validation: the typed text is taken first.</summary>
        protected override void OnValidating(CancelEventArgs e) { Commit(); base.OnValidating(e); }

        /// <summary>Takes the typed text: empty holds no date, a date (a time in a time picker) is held, anything else is undone.</summary>
        void Commit()
        {
            string text = box.Text.Trim();
            if (isNull ? text.Length == 0 || text == nullText : text == value.ToString(Pattern, Culture)) return;
            if (text.Length == 0) { SetValue(null); return; }
            if (!DateTime.TryParseExact(text, Pattern, Culture, DateTimeStyles.AllowWhiteSpaces, out var typed) &&
                !DateTime.TryParse(text, Culture, DateTimeStyles.AllowWhiteSpaces, out typed)) { ShowValue(); return; }
            SetValue(IsTime ? (isNull ? DateTime.Today : value.Date) + typed.TimeOfDay : typed);
        }

        protected void SetValue(DateTime? value)
        {
            bool empty = value == null || value.Value < DateTimePicker.MinimumDateTime || value.Value > DateTimePicker.MaximumDateTime;
            bool changed = empty != isNull;
            if (!empty)
            {
                var d = value.Value < minDate ? minDate : value.Value > maxDate ? maxDate : value.Value;
                changed |= this.value != d;
                this.value = d;
            }
            isNull = empty;
            ShowValue();
            if (changed) RaiseChanged();
        }

        void ShowValue()
        {
            box.Text = isNull ? nullText : value.ToString(Pattern, Culture);
            box.ForeColor = isNull ? SystemColors.GrayText : SystemColors.WindowText;
        }

        void RaiseChanged()
        {
            ValueChanged?.Invoke(this, EventArgs.Empty);
            NullableValueChanged?.Invoke(this, EventArgs.Empty);
            OnTextChanged(EventArgs.Empty);
        }

        void ShowPopup()
        {
            if (!Enabled) return;
            Commit();
            Control list = IsTime ? TimeList() : Calendar();
            popup.Items.Clear();
            popup.Items.Add(new ToolStripControlHost(list) { Padding = Padding.Empty, AutoSize = false, Size = list.Size });
            popup.Show(this, new Point(0, Height));
        }

        /// <summary>
        /// A month calendar on the value (or today); a day clicked is taken with the time the picker holds. Its font is the
        /// picker's, grown to a size whose line fits the font's height, the only size in which Mono's calendar draws its days.
        /// </summary>
        MonthCalendar Calendar()
        {
            var calendar = new MonthCalendar { MaxSelectionCount = 1, Font = CalendarFont(Font), MinDate = minDate.Date, MaxDate = maxDate.Date };
            var shown = isNull ? DateTime.Today : value;
            calendar.SetDate(shown < calendar.MinDate ? calendar.MinDate : shown > calendar.MaxDate ? calendar.MaxDate : shown.Date);
            calendar.DateSelected += (s, e) => { popup.Close(); SetValue(e.Start.Date + (isNull ? TimeSpan.Zero : value.TimeOfDay)); box.Focus(); };
            return calendar;
        }

        static Font CalendarFont(Font font)
        {
            using (var image = new Bitmap(1, 1))
            using (var graphics = Graphics.FromImage(image))
                for (float size = font.Size; size < font.Size + 4; size += 0.25f)
                {
                    var candidate = new Font(font.FontFamily, size, font.Style);
                    if (graphics.MeasureString("30", candidate, 100, StringFormat.GenericTypographic).Height <= candidate.Height) return candidate;
                    candidate.Dispose();
                }
            return font;
        }

        /// <summary>The times of the day by half hours, from the one held (else from 8:00); one clicked is taken on the date the picker holds (or today).</summary>
        ListBox TimeList()
        {
            var list = new ListBox { BorderStyle = BorderStyle.None, IntegralHeight = false, Width = Math.Max(Width, 80), Font = Font };
            var day = isNull ? DateTime.Today : value.Date;
            for (int i = 0; i < 48; i++) list.Items.Add(day.AddMinutes(30 * i).ToString(Pattern, Culture));
            list.Height = 12 * list.ItemHeight + 4;
            if (!isNull) list.SelectedIndex = Math.Min(47, (int)(value.TimeOfDay.TotalMinutes / 30));
            list.TopIndex = isNull ? 16 : Math.Max(0, list.SelectedIndex - 4);
            list.Click += (s, e) =>
            {
                if (list.SelectedIndex < 0) return;
                popup.Close();
                SetValue(day.AddMinutes(30 * list.SelectedIndex));
                box.Focus();
            };
            return list;
        }
    }

    /// <summary>Date picker; Value is DateTime.MinValue while no date is held.</summary>
    public class RadDateTimePicker : RadDateTimePickerBase
    {
        public DateTime Value { get => NullableValue ?? DateTime.MinValue; set => SetValue(value); }
    }

    public class RadTimePicker : RadDateTimePickerBase
    {
        public RadTimePicker() { Format = DateTimePickerFormat.Time; }
        protected override bool IsTime => true;
        public DateTime? Value { get => NullableValue; set => SetValue(value); }
        public DateTime MinValue { get => MinDate; set => MinDate = value; }
        public DateTime MaxValue { get => MaxDate; set => MaxDate = value; }
    }

    /// <summary>Drop-down list on a ComboBox; SelectedIndexChanged carries the new position.</summary>
    public class RadDropDownList : ComboBox, ISupportInitialize
    {
        public RadDropDownList() { DropDownStyle = ComboBoxStyle.DropDownList; }
        /// <summary>
        /// An emptied selection that the bound member can't hold (a Byte) leaves the member as it was,
        /// as a formatting binding does, instead of raising the binding's error.
        /// </summary>
        protected override void OnSelectedValueChanged(EventArgs e)
        {
            if (restoring) return;
            try { base.OnSelectedValueChanged(e); }
            catch (ArgumentException) when (SelectedValue == null) { }
        }
        bool restoring;
        /// <summary>
        /// Mono's ComboBox empties its selection without an event whenever its list is reset (a BindingSource given
        /// a new list resets it twice) and takes it up again only for a one-item list. A selection is kept, as under
        /// .NET, at the list's position: silently where that is the index selected before, as a change where not.
        /// </summary>
        protected override void SetItemsCore(IList value)
        {
            int before = SelectedIndex;
            base.SetItemsCore(value);
            if (before == -1 || DataManager == null || SelectedIndex != -1 || DataManager.Position < 0 || DataManager.Position >= Items.Count) return;
            restoring = DataManager.Position == before;
            try { SelectedIndex = DataManager.Position; }
            finally { restoring = false; }
        }
        /// <summary>
        /// A list emptied or shortened without telling (GSM04300 clears the list its source shares with the drop-down) leaves
        /// Mono's manager at a position past its end, where a new selection fails: the position goes back into the list first.
        /// </summary>
        public override int SelectedIndex
        {
            get => base.SelectedIndex;
            set { if (DataManager != null && DataManager.Position >= DataManager.Count) DataManager.Refresh(); base.SelectedIndex = value; }
        }
        /// <summary>Null empties the selection (a ComboBox would refuse it while it has a list).</summary>
        public new object SelectedValue { get => base.SelectedValue; set { if (value == null) SelectedIndex = -1; else base.SelectedValue = value; } }
        public RootRadElement RootElement { get; } = new RootRadElement();
        public string AutoCompleteDisplayMember { get; set; }
        public string AutoCompleteValueMember { get; set; }
        public string NullText { get; set; }
        public new event EventHandler<PositionChangedEventArgs> SelectedIndexChanged;
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            if (restoring) return;
            base.OnSelectedIndexChanged(e);
            SelectedIndexChanged?.Invoke(this, new PositionChangedEventArgs(SelectedIndex));
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RadCheckedListDataItem
    {
        internal RadCheckedDropDownList Owner;
        bool isChecked;
        public RadCheckedListDataItem() { }
        public RadCheckedListDataItem(string text, object value) { Text = text; Value = value; }
        public string Text { get; set; }
        public object Value { get; set; }
        public object DataBoundItem { get; internal set; }
        public bool Checked { get => isChecked; set { if (isChecked == value) return; isChecked = value; Owner?.ItemChecked(this, true); } }
        internal void SetChecked(bool value) => isChecked = value;
        public override string ToString() => Text;
    }

    public class RadCheckedListDataItemEventArgs : EventArgs
    {
        public RadCheckedListDataItemEventArgs(RadCheckedListDataItem item) { Item = item; }
        public RadCheckedListDataItem Item { get; }
    }

    /// <summary>The checked items of a RadCheckedDropDownList; Clear unchecks them all.</summary>
    public class CheckedItemCollection : IEnumerable<RadCheckedListDataItem>
    {
        readonly RadCheckedDropDownList owner;
        internal CheckedItemCollection(RadCheckedDropDownList owner) { this.owner = owner; }
        List<RadCheckedListDataItem> Current => owner.Items.Where(i => i.Checked).ToList();
        public int Count => Current.Count;
        public RadCheckedListDataItem this[int index] => Current[index];
        public void Clear() { foreach (var item in Current) item.Checked = false; }
        public IEnumerator<RadCheckedListDataItem> GetEnumerator() => Current.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>
    /// A read-only box showing the checked texts and a drop-down list of check boxes, filled from
    /// DataSource (DisplayMember, ValueMember) or from Items.
    /// </summary>
    public class RadCheckedDropDownList : UserControl, ISupportInitialize
    {
        readonly TextBox box = new TextBox { ReadOnly = true, Dock = DockStyle.Fill, BackColor = SystemColors.Window };
        readonly CheckedListBox list = new CheckedListBox { CheckOnClick = true, BorderStyle = BorderStyle.None, IntegralHeight = false };
        readonly ToolStripDropDown popup = new ToolStripDropDown { Padding = Padding.Empty };
        object dataSource;
        string displayMember, valueMember, nullText;
        bool filling;

        public RadCheckedDropDownList()
        {
            var arrow = new Button { Text = "v", Dock = DockStyle.Right, Width = 18, TabStop = false };
            Controls.Add(box);
            Controls.Add(arrow);
            Height = box.PreferredHeight;
            CheckedItems = new CheckedItemCollection(this);
            popup.Items.Add(new ToolStripControlHost(list) { Padding = Padding.Empty, AutoSize = false });
            arrow.Click += (s, e) => ShowPopup();
            box.Click += (s, e) => ShowPopup();
            list.ItemCheck += (s, e) => { if (!filling) Items[e.Index].Checked = e.NewValue == CheckState.Checked; };
        }

        public RootRadElement RootElement { get; } = new RootRadElement();
        public List<RadCheckedListDataItem> Items { get; } = new List<RadCheckedListDataItem>();
        public CheckedItemCollection CheckedItems { get; }
        public event EventHandler<RadCheckedListDataItemEventArgs> ItemCheckedChanged;
        public string NullText { get => nullText; set { nullText = value; ShowText(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value; Fill(); } }
        public string ValueMember { get => valueMember; set { valueMember = value; Fill(); } }
        public object DataSource
        {
            get => dataSource;
            set
            {
                if (dataSource is IBindingList old) old.ListChanged -= OnListChanged;
                dataSource = value;
                if (value is IBindingList bl) bl.ListChanged += OnListChanged;
                Fill();
            }
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        void OnListChanged(object sender, ListChangedEventArgs e) => Fill();

        void Fill()
        {
            if (dataSource == null) return;
            var was = new HashSet<object>(Items.Where(i => i.Checked).Select(i => i.Value));
            Items.Clear();
            if (ListBindingHelper.GetList(dataSource) is IEnumerable source)
                foreach (var o in source)
                {
                    var item = new RadCheckedListDataItem(Convert.ToString(Member(o, displayMember)), Member(o, valueMember ?? displayMember)) { DataBoundItem = o, Owner = this };
                    item.SetChecked(item.Value != null && was.Contains(item.Value));
                    Items.Add(item);
                }
            ShowText();
        }

        static object Member(object item, string name) =>
            string.IsNullOrEmpty(name) || item == null ? item : TypeDescriptor.GetProperties(item).Find(name, true)?.GetValue(item);

        void ShowPopup()
        {
            if (!Enabled) return;
            filling = true;
            list.Items.Clear();
            foreach (var item in Items) { item.Owner = this; list.Items.Add(item, item.Checked); }
            filling = false;
            list.Size = new Size(Math.Max(Width, 60), Math.Min(Math.Max(Items.Count, 1) * list.ItemHeight + 6, 240));
            popup.Items[0].Size = list.Size;
            popup.Show(this, new Point(0, Height));
        }

        internal void ItemChecked(RadCheckedListDataItem item, bool raise)
        {
            ShowText();
            if (raise) ItemCheckedChanged?.Invoke(this, new RadCheckedListDataItemEventArgs(item));
        }

        void ShowText()
        {
            var text = string.Join("; ", Items.Where(i => i.Checked).Select(i => i.Text));
            box.Text = text.Length == 0 ? nullText ?? "" : text;
            box.ForeColor = text.Length == 0 ? SystemColors.GrayText : SystemColors.WindowText;
        }
    }

    public class RadGroupBox : GroupBox, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public string HeaderText { get => Text; set => Text = value; }
        public HeaderAlignment HeaderAlignment { get; set; }
        public ContentAlignment HeaderTextAlignment { get; set; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RadPanel : Panel, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    /// <summary>The tab of a page; a Collapsed visibility takes the page out of the tab strip.</summary>
    public class RadPageViewItem : RadElement { }

    public class RadPageViewPage : TabPage
    {
        internal RadPageView Owner;
        public RadPageViewPage() { Item.Changed += (s, e) => Owner?.ShowPage(this); }
        public RadPageViewItem Item { get; } = new RadPageViewItem();
        public SizeF ItemSize { get; set; }
    }

    public class RadPageViewPageCollection : IEnumerable<RadPageViewPage>
    {
        readonly RadPageView owner;
        internal readonly List<RadPageViewPage> List = new List<RadPageViewPage>();
        internal RadPageViewPageCollection(RadPageView owner) { this.owner = owner; }
        public int Count => List.Count;
        public RadPageViewPage this[int index] => List[index];
        public RadPageViewPage this[string name] => List.FirstOrDefault(p => p.Name == name);
        public void Add(RadPageViewPage page) => owner.Controls.Add(page);
        public void Remove(RadPageViewPage page) { List.Remove(page); owner.TabPages.Remove(page); }
        public bool Contains(RadPageViewPage page) => List.Contains(page);
        public int IndexOf(RadPageViewPage page) => List.IndexOf(page);
        public IEnumerator<RadPageViewPage> GetEnumerator() => List.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>Page view on a TabControl; Pages keeps every page, also those whose tab is collapsed.</summary>
    public class RadPageView : TabControl, ISupportInitialize
    {
        public RadPageView() { Pages = new RadPageViewPageCollection(this); }
        public RootRadElement RootElement { get; } = new RootRadElement();
        public RadPageViewPageCollection Pages { get; }
        public RadPageViewPage DefaultPage { get; set; }
        public RadPageViewPage SelectedPage { get => SelectedTab as RadPageViewPage; set { if (value != null && TabPages.Contains(value)) SelectedTab = value; } }
        public event EventHandler SelectedPageChanged;
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); SelectedPageChanged?.Invoke(this, e); }
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is RadPageViewPage page && !Pages.Contains(page)) { Pages.List.Add(page); page.Owner = this; }
        }

        internal void ShowPage(RadPageViewPage page)
        {
            bool show = page.Item.Visibility == ElementVisibility.Visible;
            if (show == TabPages.Contains(page)) return;
            if (!show) { TabPages.Remove(page); return; }
            int index = Pages.List.TakeWhile(p => p != page).Count(p => TabPages.Contains(p));
            TabPages.Insert(index, page);
        }
        public virtual void BeginInit() { }
        /// <summary>The page view opens on its DefaultPage; SelectedPage counts only where there is none.</summary>
        public virtual void EndInit() { if (DefaultPage != null) SelectedPage = DefaultPage; }
    }

    public class RadProgressBar : ProgressBar, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public int Value1 { get => Value; set => Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        public int Value2 { get; set; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RadListView : ListBox, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }
}
