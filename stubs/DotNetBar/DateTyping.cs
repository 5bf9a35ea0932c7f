// Typing into Mono's DateTimePicker as into the real date boxes, for the stand-ins of DotNetBar's DateTimeInput and
// SmartFieldPack's DateTimePicker (whose project compiles this file too). Mono's picker types only into a field picked
// by the mouse or arrow keys, and stays on a full one. As in the real controls, a digit with no field picked goes into
// the first, and a full field, or "/" after part of one, moves on.
using System;
using System.Reflection;
using System.Windows.Forms;

static class DateTyping
{
    static readonly BindingFlags hidden = BindingFlags.Instance | BindingFlags.NonPublic;
    static readonly MethodInfo selectedPart = typeof(DateTimePicker).GetMethod("GetSelectedPartIndex", hidden);
    static readonly MethodInfo selectNextPart = typeof(DateTimePicker).GetMethod("SelectNextPart", hidden);
    static readonly MethodInfo selectPreviousPart = typeof(DateTimePicker).GetMethod("SelectPreviousPart", hidden);
    static readonly FieldInfo editingPart = typeof(DateTimePicker).GetField("editing_part_index", hidden);

    /// <summary>Types the key into the picker, whose own handling of it is keyPress.</summary>
    internal static void KeyPress(DateTimePicker picker, KeyPressEventArgs e, Action<KeyPressEventArgs> keyPress)
    {
        bool digit = char.IsDigit(e.KeyChar);
        if (digit && (int)selectedPart.Invoke(picker, null) < 0) selectNextPart.Invoke(picker, null);
        int part = (int)selectedPart.Invoke(picker, null);
        keyPress(e);
        bool pending = (int)editingPart.GetValue(picker) >= 0;
        if (digit ? pending : e.KeyChar != '/' || !pending) return;
        selectNextPart.Invoke(picker, null);
        if ((int)selectedPart.Invoke(picker, null) < part) selectPreviousPart.Invoke(picker, null);
    }
}
