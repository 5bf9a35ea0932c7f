// Stand-in for DevComponents DotNetBar Controls and Editors: the input controls (TextBoxX,
// ComboBoxEx, CheckBoxX, MaskedTextBoxAdv, ProgressBarX, ComboItem, IntegerInput, DateTimeInput).
// Each derives from the WinForms control it resembles, so it edits, selects and holds its value.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.DotNetBar.Controls
{
    /// <summary>A text box.</summary>
    public class TextBoxX : TextBox
    {
        public ElementStyle Border { get; } = new ElementStyle();
    }

    /// <summary>A combo box; owner-drawn, it draws each item's text before the screen's own DrawItem code runs.</summary>
    public class ComboBoxEx : ComboBox
    {
        public eDotNetBarStyle Style { get; set; }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0) TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter);
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }
    }

    /// <summary>A check box; in the RadioButton style it acts as one of a group of options.</summary>
    public class CheckBoxX : CheckBox
    {
        eCheckBoxStyle checkBoxStyle;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eDotNetBarStyle Style { get; set; }
        public object CheckValue { get; set; }

        public eCheckBoxStyle CheckBoxStyle
        {
            get { return checkBoxStyle; }
            set { checkBoxStyle = value; AutoCheck = value != eCheckBoxStyle.RadioButton; }
        }

        protected override void OnClick(EventArgs e)
        {
            if (checkBoxStyle == eCheckBoxStyle.RadioButton) Checked = true;
            base.OnClick(e);
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (Checked && checkBoxStyle == eCheckBoxStyle.RadioButton && Parent != null)
            {
                foreach (Control c in Parent.Controls)
                {
                    CheckBoxX other = c as CheckBoxX;
                    if (other != null && other != this && other.checkBoxStyle == eCheckBoxStyle.RadioButton) other.Checked = false;
                }
            }
            base.OnCheckedChanged(e);
        }
    }

    /// <summary>A masked text box with optional clear and drop-down buttons.</summary>
    public class MaskedTextBoxAdv : MaskedTextBox
    {
        readonly Button clear = new Button { Text = "x", Dock = DockStyle.Right, Width = 18, Visible = false, TabStop = false, Cursor = Cursors.Default };
        readonly Button drop = new Button { Text = "v", Dock = DockStyle.Right, Width = 18, Visible = false, TabStop = false, Cursor = Cursors.Default };
        ToolStripDropDown popup;

        public MaskedTextBoxAdv()
        {
            Controls.Add(clear);
            Controls.Add(drop);
            ButtonClear.Changed += (s, e) => clear.Visible = ButtonClear.Visible;
            ButtonDropDown.Changed += (s, e) => drop.Visible = ButtonDropDown.Visible;
            clear.Click += (s, e) =>
            {
                CancelEventArgs args = new CancelEventArgs();
                ButtonClearClick?.Invoke(this, args);
                if (!args.Cancel) Text = "";
            };
            drop.Click += (s, e) =>
            {
                CancelEventArgs args = new CancelEventArgs();
                ButtonDropDownClick?.Invoke(this, args);
                if (!args.Cancel) OpenDropDown();
            };
        }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonClear { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public eDotNetBarStyle Style { get; set; }
        public bool FocusHighlightEnabled { get; set; }

        /// <summary>The control shown under the box when the drop-down button is clicked.</summary>
        public Control DropDownControl { get; set; }

        public event CancelEventHandler ButtonClearClick;
        public event CancelEventHandler ButtonDropDownClick;

        void OpenDropDown()
        {
            if (DropDownControl == null) return;
            if (popup == null)
            {
                DropDownControl.Visible = true;
                DropDownControl.Width = Width;
                DropDownControl.Location = Point.Empty;
                ListBox list = DropDownControl as ListBox;
                if (list != null) list.Height = list.ItemHeight * Math.Max(list.Items.Count, 1) + SystemInformation.BorderSize.Height * 4;
                popup = new ToolStripDropDown { Padding = Padding.Empty };
                popup.Items.Add(new ToolStripControlHost(DropDownControl) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false, Size = DropDownControl.Size });
            }
            popup.Show(this, 0, Height);
        }

        /// <summary>Closes the drop-down.</summary>
        public void CloseDropDown()
        {
            if (popup != null) popup.Close();
        }
    }

    /// <summary>A progress bar.</summary>
    public class ProgressBarX : ProgressBar
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public bool TextVisible { get; set; }
    }
}

namespace DevComponents.Editors
{
    /// <summary>An entry of a combo box: it shows its Text and carries a Value.</summary>
    public class ComboItem : Component
    {
        public string Text { get; set; }
        public object Value { get; set; }
        public override string ToString() { return Text ?? ""; }
    }

    /// <summary>An integer input box.</summary>
    public class IntegerInput : NumericUpDown
    {
        public IntegerInput()
        {
            Minimum = int.MinValue;
            Maximum = int.MaxValue;
        }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonFreeText { get; } = new InputButtonSettings();
        public bool ShowUpDown { get; set; }

        public new int Value
        {
            get { return (int)base.Value; }
            set { base.Value = Math.Min(Math.Max(value, Minimum), Maximum); }
        }

        public int MinValue { get { return (int)Minimum; } set { Minimum = value; } }
        public int MaxValue { get { return (int)Maximum; } set { Maximum = value; } }
    }
}

namespace DevComponents.Editors.DateTimeAdv
{
    /// <summary>A date input that starts empty; its Value is DateTime.MinValue until a date is chosen.</summary>
    public class DateTimeInput : DateTimePicker, ISupportInitialize
    {
        bool empty = true;
        string format;
        bool custom;

        public DateTimeInput() { ShowEmpty(); }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public MonthCalendarItem MonthCalendar { get; } = new MonthCalendarItem();
        public eDotNetBarStyle Style { get; set; }
        public bool IsPopupCalendarOpen { get; set; }

        public new eDateTimePickerFormat Format
        {
            get { return eDateTimePickerFormat.Custom; }
            set { custom = true; ShowValue(); }
        }

        public new string CustomFormat
        {
            get { return format; }
            set { format = value; ShowValue(); }
        }

        public new DateTime Value
        {
            get { return empty ? DateTime.MinValue : base.Value; }
            set
            {
                empty = value < MinDate || value > MaxDate;
                if (!empty) base.Value = value;
                ShowValue();
            }
        }

        /// <summary>The date as the box shows it, "" when empty; a text in the box's format or as a date reads in.</summary>
        public override string Text
        {
            get { return empty ? "" : base.Text; }
            set
            {
                DateTime d;
                if (string.IsNullOrEmpty(value)) Value = DateTime.MinValue;
                else if (DateTime.TryParse(value, out d) || DateTime.TryParseExact(value, custom ? format : "d", null, System.Globalization.DateTimeStyles.None, out d)) Value = d;
            }
        }

        // The base picker always shows a custom format (a change of its Format makes a new window, which loses the focus),
        // and is drawn again, as a change of its custom format doesn't.
        void ShowEmpty()
        {
            base.Format = DateTimePickerFormat.Custom;
            base.CustomFormat = " ";
        }

        void ShowValue()
        {
            if (empty) ShowEmpty();
            else base.CustomFormat = custom ? format : System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern;
            Invalidate();
        }

        void Fill()
        {
            if (!empty) return;
            empty = false;
            ShowValue();
        }

        protected override void OnValueChanged(EventArgs e) { Fill(); base.OnValueChanged(e); }
        protected override void OnCloseUp(EventArgs e) { Fill(); base.OnCloseUp(e); }
        protected override void OnKeyDown(KeyEventArgs e) { if (e.KeyCode != Keys.Tab) Fill(); base.OnKeyDown(e); }

        protected override void OnKeyPress(KeyPressEventArgs e) { DateTyping.KeyPress(this, e, k => base.OnKeyPress(k)); }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
