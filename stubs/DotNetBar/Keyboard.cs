// Stand-in for DevComponents DotNetBar Keyboard: Keyboard, LinearKeyboardLayout, KeyboardControl.
// The on-screen keyboard shows when a control it is attached to gets the focus, hides when the
// focus leaves them, and types each pressed key into that control (keys are in SendKeys notation;
// text boxes and combo boxes are typed into directly, other controls through SendKeys).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Keyboard
{
    public enum KeyStyle { Normal, Light, Toggled }

    /// <summary>One key: its caption, what it sends, its size in layout units (10 = a key) and the
    /// layout it switches to (-1 = none).</summary>
    internal class Key
    {
        public string Caption, Info;
        public int Width, Height, Layout;
        public KeyStyle Style;
        public bool IsSpace;
    }

    /// <summary>A set of key rows.</summary>
    public abstract class KeyboardLayout
    {
        internal readonly List<List<Key>> Lines = new List<List<Key>> { new List<Key>() };
    }

    /// <summary>A layout built row by row.</summary>
    public class LinearKeyboardLayout : KeyboardLayout
    {
        /// <summary>Adds a key. With no info the caption is typed; info "" types nothing; a layout index
        /// makes the key switch to that layout.</summary>
        public void AddKey(string caption, string info = null, string hint = null, int width = 10, int height = 10,
            KeyStyle style = KeyStyle.Normal, int layout = -1)
        {
            // The hint argument is dropped in this stub: the Key keeps no hint, so it is never
            // drawn, unlike DotNetBar, whose keys keep their hint text and show it on the key.
            Lines[Lines.Count - 1].Add(new Key { Caption = caption ?? "", Info = info, Width = width, Height = height, Style = style, Layout = layout });
        }

        public void AddLine() { Lines.Add(new List<Key>()); }

        public void AddSpace(int width)
        {
            Lines[Lines.Count - 1].Add(new Key { Width = width, Height = 10, Layout = -1, IsSpace = true });
        }
    }

    /// <summary>The layouts of a keyboard; the first is shown first.</summary>
    public class KeyboardLayoutCollection : Collection<KeyboardLayout> { }

    /// <summary>A keyboard: its layouts.</summary>
    public class Keyboard
    {
        public KeyboardLayoutCollection Layouts { get; } = new KeyboardLayoutCollection();
    }

    /// <summary>Shows a Keyboard and types its keys into the attached control that has the focus.</summary>
    public class KeyboardControl : Control
    {
        readonly List<Control> attached = new List<Control>();
        Keyboard keyboard;
        int layoutIndex;
        Control target;

        public KeyboardControl()
        {
            SetStyle(ControlStyles.Selectable, false);
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
        }

        public Keyboard Keyboard
        {
            get { return keyboard; }
            set { keyboard = value; layoutIndex = 0; Invalidate(); }
        }

        /// <summary>The keyboard appears when this control gets the focus and types into it.</summary>
        public void AttachTo(Control control)
        {
            if (control == null || attached.Contains(control)) return;
            attached.Add(control);
            control.GotFocus += (s, e) => { target = control; Visible = true; BringToFront(); };
            control.LostFocus += (s, e) => { if (IsHandleCreated) BeginInvoke((MethodInvoker)HideIfUnfocused); };
        }

        void HideIfUnfocused()
        {
            foreach (Control c in attached) if (c.ContainsFocus) return;
            Visible = false;
        }

        KeyboardLayout Current
        {
            get { return keyboard == null || keyboard.Layouts.Count == 0 ? null : keyboard.Layouts[Math.Min(layoutIndex, keyboard.Layouts.Count - 1)]; }
        }

        IEnumerable<KeyValuePair<Key, RectangleF>> Keys()
        {
            KeyboardLayout layout = Current;
            if (layout == null) yield break;
            int units = 1;
            foreach (List<Key> line in layout.Lines)
            {
                int w = 0;
                foreach (Key k in line) w += k.Width;
                units = Math.Max(units, w);
            }
            float unit = (float)ClientSize.Width / units;
            float row = (float)ClientSize.Height / layout.Lines.Count;
            for (int r = 0; r < layout.Lines.Count; r++)
            {
                float x = 0;
                foreach (Key k in layout.Lines[r])
                {
                    RectangleF rect = new RectangleF(x, r * row, k.Width * unit, row * k.Height / 10f);
                    x += rect.Width;
                    if (!k.IsSpace) yield return new KeyValuePair<Key, RectangleF>(k, rect);
                }
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.Clear(Color.FromArgb(60, 60, 60));
            using (StringFormat center = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
            {
                foreach (KeyValuePair<Key, RectangleF> pair in Keys())
                {
                    RectangleF r = RectangleF.Inflate(pair.Value, -2, -2);
                    Color back = pair.Key.Style == KeyStyle.Light ? Color.FromArgb(120, 120, 120)
                        : pair.Key.Style == KeyStyle.Toggled ? Color.SteelBlue : Color.FromArgb(30, 30, 30);
                    using (SolidBrush b = new SolidBrush(back)) e.Graphics.FillRectangle(b, r);
                    e.Graphics.DrawString(pair.Key.Caption, Font, Brushes.White, r, center);
                }
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            foreach (KeyValuePair<Key, RectangleF> pair in Keys())
            {
                if (!pair.Value.Contains(e.Location)) continue;
                Press(pair.Key);
                return;
            }
        }

        void Press(Key key)
        {
            if (key.Layout >= 0)
            {
                layoutIndex = key.Layout;
                Invalidate();
                return;
            }
            string keys = key.Info ?? Escape(key.Caption);
            if (keys == "" || target == null) return;
            if (!target.ContainsFocus) target.Focus();
            if (target is TextBoxBase || target is ComboBox) Type(keys);
            else SendKeys.Send(keys);
        }

        /// <summary>Applies keys in SendKeys notation to the target text box or combo box.</summary>
        void Type(string keys)
        {
            int i = 0;
            while (i < keys.Length)
            {
                char c = keys[i];
                if (c == '{')
                {
                    int end = keys.IndexOf('}', i + 2);
                    if (end < 0) return;
                    string token = keys.Substring(i + 1, end - i - 1);
                    i = end + 1;
                    if (token.Length == 1) Insert(token);
                    else Command(token.ToUpperInvariant());
                }
                else
                {
                    i++;
                    if (c == '~') Command("ENTER");
                    else if ("+^%()".IndexOf(c) < 0) Insert(c.ToString());
                }
            }
        }

        void Insert(string text)
        {
            TextBoxBase box = target as TextBoxBase;
            if (box != null) box.SelectedText = text;
            else ((ComboBox)target).SelectedText = text;
        }

        void Command(string name)
        {
            TextBoxBase box = target as TextBoxBase;
            ComboBox combo = target as ComboBox;
            int start = box != null ? box.SelectionStart : combo.SelectionStart;
            int length = box != null ? box.SelectionLength : combo.SelectionLength;
            int textLength = target.Text.Length;
            switch (name)
            {
                case "BACKSPACE": case "BS": case "BKSP":
                    if (length == 0 && start > 0) Select(start - 1, 1);
                    Insert("");
                    break;
                case "DEL": case "DELETE":
                    if (length == 0 && start < textLength) Select(start, 1);
                    Insert("");
                    break;
                case "LEFT": Select(Math.Max(start - 1, 0), 0); break;
                case "RIGHT": Select(Math.Min(start + length + 1, textLength), 0); break;
                case "HOME": Select(0, 0); break;
                case "END": Select(textLength, 0); break;
                case "TAB":
                    Form form = target.FindForm();
                    if (form != null) form.SelectNextControl(target, true, true, true, true);
                    break;
                case "ENTER":
                    if (box != null && box.Multiline) Insert(Environment.NewLine);
                    break;
            }
        }

        void Select(int start, int length)
        {
            TextBoxBase box = target as TextBoxBase;
            if (box != null) box.Select(start, length);
            else ((ComboBox)target).Select(start, length);
        }

        /// <summary>Braces the characters that SendKeys would read as commands.</summary>
        static string Escape(string text)
        {
            System.Text.StringBuilder sb = new System.Text.StringBuilder();
            foreach (char c in text)
            {
                if ("+^%~(){}[]".IndexOf(c) >= 0) sb.Append('{').Append(c).Append('}');
                else sb.Append(c);
            }
            return sb.ToString();
        }
    }
}
