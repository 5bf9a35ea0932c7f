// Stand-in for DevComponents DotNetBar: the enumerations that MelvaLor's forms name.
// Only the members the forms use are declared (plus the default member a property needs).
using System;

namespace DevComponents.DotNetBar
{
    [Flags]
    public enum eBorderSide { Left = 1, Right = 2, Bottom = 8 }

    public enum eBorderType { SingleLine }

    public enum eButtonColor { Orange, BlueWithBackground, OrangeWithBackground, BlueOrb, Office2007WithBackground, Blue, Flat, MagentaWithBackground }

    public enum eCheckBoxStyle { CheckBox, RadioButton }

    public enum eColorSchemePart
    {
        PanelBackground, PanelBackground2, BarDockedBorder, BarBackground, BarBackground2, PanelBorder,
        ItemPressedBackground, ItemPressedBackground2, PanelText, CalendarBackground, CalendarDayBackground
    }

    public enum eCornerType { Square }

    public enum eDotNetBarStyle { StyleManagerControlled, Office2007, Office2010, Windows7 }

    public enum eShortcut { AltDown, F2 }

    public enum eStyleBorderType { Solid }

    public enum eStyleTextAlignment { Center }

    public enum eTabLayoutType { FixedWithNavigationBox }

    public enum eTooltipColor { }

    public enum eWizardStyle { Office2007 }

    public enum eWizardTitleImageAlignment { Left }
}

namespace DevComponents.Editors
{
    public enum eDateTimePickerFormat { Custom }
}
