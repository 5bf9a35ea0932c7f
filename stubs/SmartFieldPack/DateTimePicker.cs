// Stand-in for VisualHint Smart FieldPackEditor (FieldPackEditor and its DateTimePack.DateTimePicker).
// The picker is a WinForms DateTimePicker whose Value may be empty (Nothing): an empty picker shows
// no text, and choosing or typing a date fills it.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace VisualHint.SmartFieldPackEditor
{
    /// <summary>Base of the field editors.</summary>
    public class FieldPackEditor : System.Windows.Forms.DateTimePicker
    {
        public enum TabKeyNavigationModes { Regular, NextField, DateSection, TabOutAtFirstDatePart, TabToNext }

        public TabKeyNavigationModes TabKeyNavigationMode { get; set; }
    }
}

namespace VisualHint.SmartFieldPackEditor.DateTimePack
{
    /// <summary>A date picker whose value can be empty.</summary>
    public class DateTimePicker : FieldPackEditor, ISupportInitialize
    {
        bool empty = true;
        bool readOnly;
        DateTimePickerFormat format = DateTimePickerFormat.Long;
        string customFormat;

        public DateTimePicker() { Show(); }

        public bool AcceptsDeleteKey { get; set; }
        public new BorderStyle BorderStyle { get; set; }
        public Size Offset { get; set; }
        public bool ShowDropDown { get; set; } = true;

        public bool ReadOnly
        {
            get { return readOnly; }
            set { readOnly = value; Enabled = !value; }
        }

        public new DateTimePickerFormat Format
        {
            get { return format; }
            set { format = value; Show(); }
        }

        public new string CustomFormat
        {
            get { return customFormat; }
            set { customFormat = value; Show(); }
        }

        /// <summary>The date, or Nothing when the picker is empty.</summary>
        public new DateTime? Value
        {
            get { return empty ? (DateTime?)null : base.Value; }
            set
            {
                empty = !value.HasValue || value.Value < MinDate || value.Value > MaxDate;
                if (!empty) base.Value = value.Value;
                Show();
            }
        }

        public override string Text
        {
            get { return empty ? "" : base.Text; }
            set
            {
                DateTime date;
                if (string.IsNullOrWhiteSpace(value)) { empty = true; Show(); }
                else if (DateTime.TryParse(value, CultureInfo.CurrentCulture, DateTimeStyles.None, out date)
                    || (customFormat != null && DateTime.TryParseExact(value, customFormat, CultureInfo.CurrentCulture, DateTimeStyles.None, out date)))
                    Value = date;
                else throw new FormatException("'" + value + "' is not a date.");
            }
        }

        // The base picker always shows a custom format (a change of its Format makes a new window, which loses the focus),
        // and is drawn again, as a change of its custom format doesn't.
        void Show()
        {
            DateTimeFormatInfo info = CultureInfo.CurrentCulture.DateTimeFormat;
            base.Format = DateTimePickerFormat.Custom;
            base.CustomFormat = empty ? " " : format == DateTimePickerFormat.Custom ? customFormat : format == DateTimePickerFormat.Short ? info.ShortDatePattern : info.LongDatePattern;
            Invalidate();
        }

        void Fill()
        {
            if (!empty) return;
            empty = false;
            Show();
        }

        protected override void OnValueChanged(EventArgs e) { Fill(); base.OnValueChanged(e); }
        protected override void OnCloseUp(EventArgs e) { Fill(); base.OnCloseUp(e); }

        protected override void OnKeyPress(KeyPressEventArgs e) { DateTyping.KeyPress(this, e, k => base.OnKeyPress(k)); }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Delete && AcceptsDeleteKey) { empty = true; Show(); e.Handled = true; }
            else if (e.KeyCode != Keys.Tab && e.KeyCode != Keys.ShiftKey) Fill();
            base.OnKeyDown(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
