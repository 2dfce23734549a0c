// Stand-in for the Telerik WinForms control suite, written from the project's callers: the shared
// element types, enumerations, event arguments and message box that the controls and screens use.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public enum ElementVisibility { Visible, Hidden, Collapsed }

    /// <summary>A visual part of a control; setting Visibility informs the owner through Changed.</summary>
    public class RadElement
    {
        ElementVisibility visibility;
        internal event EventHandler Changed;
        public ElementVisibility Visibility { get => visibility; set { visibility = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public string Text { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Font Font { get; set; }
        public bool Enabled { get; set; } = true;
        public object Tag { get; set; }
    }

    /// <summary>The root element every control exposes as RootElement; its flags are kept only.</summary>
    public class RootRadElement : RadElement
    {
        public bool ApplyShapeToControl { get; set; }
        public bool UseDefaultDisabledPaint { get; set; }
    }

    public class TextChangingEventArgs : EventArgs
    {
        public TextChangingEventArgs(string oldValue, string newValue) { OldValue = oldValue; NewValue = newValue; }
        public string OldValue { get; }
        public string NewValue { get; }
        public bool Cancel { get; set; }
    }

    public enum RadMessageIcon { None, Info, Question, Exclamation, Error }

    /// <summary>
    /// Message box; shows the standard Windows Forms message box, owned by the window that has the keyboard
    /// (the active form when none is given), which gets the keyboard back once the box closes.
    /// </summary>
    public static class RadMessageBox
    {
        public static DialogResult Show(string text) => Show(null, text, "", MessageBoxButtons.OK, RadMessageIcon.None);
        public static DialogResult Show(string text, string caption) => Show(null, text, caption, MessageBoxButtons.OK, RadMessageIcon.None);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => Show(null, text, caption, buttons, RadMessageIcon.None);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, RadMessageIcon icon) => Show(null, text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, RadMessageIcon icon)
        {
            var boxIcon = icon == RadMessageIcon.Info ? MessageBoxIcon.Information : icon == RadMessageIcon.Question ? MessageBoxIcon.Question
                : icon == RadMessageIcon.Exclamation ? MessageBoxIcon.Exclamation : icon == RadMessageIcon.Error ? MessageBoxIcon.Error : MessageBoxIcon.None;
            Control focused = null;
            foreach (Form form in Application.OpenForms) if (form.ContainsFocus) { focused = form; break; }
            while (focused != null && !focused.Focused) focused = focused.Controls.Cast<Control>().FirstOrDefault(c => c.ContainsFocus);
            owner = owner ?? focused?.TopLevelControl ?? Form.ActiveForm;
            var result = owner == null ? MessageBox.Show(text, caption ?? "", buttons, boxIcon) : MessageBox.Show(owner, text, caption ?? "", buttons, boxIcon);
            // the keyboard went with the box (no window manager gives it back): the control that had it takes it back,
            // or, when that went while the box was up, the nearest one around it
            if (!Application.OpenForms.Cast<Form>().Any(f => f.ContainsFocus))
                for (var c = focused; c != null; c = c.Parent) if (!c.IsDisposed && c.CanFocus) { c.Focus(); break; }
            return result;
        }

        /// <summary>
        /// The keys of every message box (also Visual Basic's MsgBox), for the program to install once: the character I or i in a
        /// box without an Ignore button is dropped (Mono's box takes it for Ignore and reads a third button that the other boxes
        /// lack), and so is the release of a key pressed in a box, which the control under the box gets once the box has closed
        /// (a grid opens its cell for editing on it).
        /// </summary>
        public static readonly IMessageFilter BoxKeys = new BoxKeyFilter();

        sealed class BoxKeyFilter : IMessageFilter
        {
            readonly HashSet<IntPtr> pressedInBox = new HashSet<IntPtr>();

            public bool PreFilterMessage(ref Message m)
            {
                if (m.Msg < 0x100 || m.Msg > 0x102) return false;
                var box = Control.FromHandle(m.HWnd)?.FindForm();
                var inBox = box?.GetType().Name == "MessageBoxForm";
                if (m.Msg == 0x100 && inBox) pressedInBox.Add(m.WParam);
                if (m.Msg == 0x101) return pressedInBox.Remove(m.WParam) && !inBox;
                return m.Msg == 0x102 && inBox && char.ToUpperInvariant((char)(int)m.WParam) == 'I' && box.Controls.OfType<Button>().All(b => b.Text != "Ignore");
            }
        }
    }
}

namespace Telerik.WinControls.Enumerations
{
    public enum ToggleState { Off, On, Indeterminate }
}

namespace Telerik.WinControls.Data
{
    /// <summary>Groups grid rows by a field.</summary>
    public class GroupDescriptor
    {
        public GroupDescriptor() { }
        public GroupDescriptor(string propertyName) { PropertyName = propertyName; }
        public string PropertyName { get; set; }
        /// <summary>Header format: {0} takes the field name, {1} the group value.</summary>
        public string Format { get; set; } = "{0}: {1}";
    }

    public class GroupDescriptorCollection : Collection<GroupDescriptor>
    {
        internal event EventHandler Changed;
        protected override void InsertItem(int index, GroupDescriptor item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void SetItem(int index, GroupDescriptor item) { base.SetItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
    }
}

namespace Telerik.WinControls.UI.Data
{
    public class PositionChangedEventArgs : EventArgs
    {
        public PositionChangedEventArgs(int position) { Position = position; }
        public int Position { get; }
    }
}

namespace Telerik.WinControls.UI.Export
{
    /// <summary>How a column's values are written on export; kept on the column only.</summary>
    public enum DisplayFormatType
    {
        None, GeneralDate, LongDate, MediumDate, ShortDate, LongTime, MediumTime, ShortTime, Currency, Standard,
        Percent, Fixed, Custom, ShortDateLongTime, DateOnly, ShortDateTimeFormat, LongDatePattern, FormatString, DateTime, Date
    }
}

namespace Telerik.WinControls.UI.Localization
{
    /// <summary>Texts the grid shows; replace CurrentProvider to translate them.</summary>
    public class RadGridLocalizationProvider
    {
        public static RadGridLocalizationProvider CurrentProvider { get; set; } = new RadGridLocalizationProvider();
        public virtual string GetLocalizedString(string id) => id == "AddNewRowString" ? "Click here to add a new row" : id;
    }
}

namespace Telerik.WinControls.UI
{
    using Telerik.WinControls.Enumerations;

    public class LightVisualElement : RadElement
    {
        public bool DrawFill { get; set; }
        public bool DrawBorder { get; set; }
        internal void Reset() { ForeColor = BackColor = Color.Empty; Font = null; DrawFill = false; }
    }

    public class StateChangedEventArgs : EventArgs
    {
        public StateChangedEventArgs(ToggleState state) { ToggleState = state; }
        public ToggleState ToggleState { get; }
    }

    public enum HeaderAlignment { Near, Center, Far }
    public enum CheckType { None, CheckBox, RadioButton }
    /// <summary>When a check box cell commits its value: both names commit at once.</summary>
    public enum EditMode { OnValidate = 0, OnValueChange = 1, OnValueChanged = 1 }
    public enum GridViewAutoSizeColumnsMode { None, Fill, HeaderCells, AllCells, DisplayedCells }
    public enum GridViewTimeFilteringMode { Date, DateTime, Day, DateRange, Value, DateAndTime, Time }
}
