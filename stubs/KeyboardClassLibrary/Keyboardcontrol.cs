// Stand-in for KeyboardClassLibrary, an on-screen keyboard user control. It shows a standard
// QWERTY keyboard; a pressed key raises UserKeyPressed with the key in SendKeys notation, and the
// Hide key raises HideKeyboardClick. Shift applies to the next key; Caps Lock stays on.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace KeyboardClassLibrary
{
    /// <summary>The kind of keyboard shown.</summary>
    public enum BoW { Standard }

    /// <summary>The key that was pressed, in SendKeys notation.</summary>
    public class KeyboardEventArgs : EventArgs
    {
        public KeyboardEventArgs(string keyboardKeyPressed) { KeyboardKeyPressed = keyboardKeyPressed; }
        public string KeyboardKeyPressed { get; }
    }

    public delegate void KeyboardDelegate(object sender, KeyboardEventArgs e);

    /// <summary>The on-screen keyboard.</summary>
    public class Keyboardcontrol : UserControl
    {
        // Each key: its two characters (plain, shifted) or its name, and its width in quarter keys.
        static readonly KeyValuePair<string, int>[][] Rows =
        {
            Row(4, "`~", "1!", "2@", "3#", "4$", "5%", "6^", "7&", "8*", "9(", "0)", "-_", "=+").Add("Bksp", 8),
            Row(4).Add("Tab", 6).Keys("qwertyuiop").Add("[{", 4).Add("]}", 4).Add("\\|", 6),
            Row(4).Add("Caps", 7).Keys("asdfghjkl").Add(";:", 4).Add("'\"", 4).Add("Enter", 9),
            Row(4).Add("Shift", 9).Keys("zxcvbnm").Add(",<", 4).Add(".>", 4).Add("/?", 4).Add("Shift", 11),
            Row(4).Add("Hide", 8).Add("Space", 32).Add("Left", 8).Add("Right", 8)
        };

        static KeyRow Row(int width, params string[] keys)
        {
            KeyRow row = new KeyRow();
            foreach (string k in keys) row.Add(k, width);
            return row;
        }

        class KeyRow : List<KeyValuePair<string, int>>
        {
            public new KeyRow Add(string key, int width) { base.Add(new KeyValuePair<string, int>(key, width)); return this; }
            public KeyRow Keys(string letters) { foreach (char c in letters) Add(c.ToString(), 4); return this; }
            public static implicit operator KeyValuePair<string, int>[](KeyRow row) { return row.ToArray(); }
        }

        bool shift, caps;

        public Keyboardcontrol()
        {
            SetStyle(ControlStyles.Selectable, false);
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
        }

        public BoW KeyboardType { get; set; }

        public event KeyboardDelegate UserKeyPressed;
        public event EventHandler HideKeyboardClick;

        IEnumerable<KeyValuePair<string, RectangleF>> Keys()
        {
            float rowHeight = (float)ClientSize.Height / Rows.Length;
            for (int r = 0; r < Rows.Length; r++)
            {
                int total = 0;
                foreach (KeyValuePair<string, int> k in Rows[r]) total += k.Value;
                float unit = (float)ClientSize.Width / Math.Max(total, 60);
                float x = 0;
                foreach (KeyValuePair<string, int> k in Rows[r])
                {
                    yield return new KeyValuePair<string, RectangleF>(k.Key, new RectangleF(x, r * rowHeight, k.Value * unit, rowHeight));
                    x += k.Value * unit;
                }
            }
        }

        string Caption(string key)
        {
            if (key.Length == 2) return shift ? key.Substring(1) : key.Substring(0, 1);
            return key.Length == 1 && shift ^ caps ? key.ToUpperInvariant() : key;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.Clear(Color.FromArgb(64, 64, 64));
            using (StringFormat center = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
            {
                foreach (KeyValuePair<string, RectangleF> k in Keys())
                {
                    RectangleF r = RectangleF.Inflate(k.Value, -2, -2);
                    string caption = Caption(k.Key);
                    bool on = (caption == "Shift" && shift) || (caption == "Caps" && caps);
                    using (SolidBrush b = new SolidBrush(on ? Color.SteelBlue : Color.FromArgb(32, 32, 32))) e.Graphics.FillRectangle(b, r);
                    e.Graphics.DrawString(caption, Font, Brushes.White, r, center);
                }
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            foreach (KeyValuePair<string, RectangleF> k in Keys())
                if (k.Value.Contains(e.Location)) { Press(Caption(k.Key)); return; }
        }

        void Press(string caption)
        {
            string keys;
            switch (caption)
            {
                case "Hide": HideKeyboardClick?.Invoke(this, EventArgs.Empty); return;
                case "Shift": shift = !shift; Invalidate(); return;
                case "Caps": caps = !caps; Invalidate(); return;
                case "Bksp": keys = "{BACKSPACE}"; break;
                case "Tab": keys = "{TAB}"; break;
                case "Enter": keys = "{ENTER}"; break;
                case "Space": keys = " "; break;
                case "Left": keys = "{LEFT}"; break;
                case "Right": keys = "{RIGHT}"; break;
                default: keys = "+^%~(){}[]".IndexOf(caption[0]) >= 0 ? "{" + caption + "}" : caption; break;
            }
            if (shift) { shift = false; Invalidate(); }
            UserKeyPressed?.Invoke(this, new KeyboardEventArgs(keys));
        }
    }
}
