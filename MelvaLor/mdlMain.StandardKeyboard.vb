' Builds a DevComponents on-screen keyboard with four layouts: upper-case letters, lower-case
' letters with shifted symbols, a Ctrl shortcut layer, and a symbol and number pad. Each layout is
' filled row by row, with AddLine ending a row, and the layouts are then added to one Keyboard in
' a fixed order. Key info strings use SendKeys syntax. The last AddKey argument on Shift, Caps
' Lock, Ctrl, 123 and abc keys picks the layout to switch to, and that value matches the layout's
' position in the Layouts collection. The public currency symbol and the IncludeNumbersOnKeyboard
' setting are read when the keyboard is built.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar.Keyboard

Module mdlMain

    ''' <summary>
    ''' Used as the caption of a key in the shifted number row and in the symbol pad, with no
    ''' braces, so it is sent as it stands. Its value is read when CreateStandardKeyboard runs, so
    ''' it has to be set before that call.
    ''' </summary>
    Public CurrencySymbol As String

    '********************Standard Keyboard********************
    Public Function CreateStandardKeyboard() As Keyboard
        ' A new Keyboard is built on every call, so callers each get their own instance and
        ' layouts.
        Dim defaultkeyboard As New Keyboard()
        ' Indices follow the Add calls at the end: KB1 is 0, KB2 is 1, KB21 is 2 and KB3 is 3.
        Dim KB1, KB2, KB21, KB3 As LinearKeyboardLayout

        KB1 = New LinearKeyboardLayout() ' The First Layer

        ' When this setting is off, the first row is left out of KB1, KB2 and KB21. That row holds
        ' their only Backspace key. KB3 always keeps its own digits and BackSpace.
        If My.Settings.IncludeNumbersOnKeyboard Then
            'First Row
            KB1.AddKey("`", Nothing, "")
            KB1.AddKey("1", Nothing, "")
            KB1.AddKey("2", Nothing, "")
            KB1.AddKey("3", Nothing, "")
            KB1.AddKey("4", Nothing, "")
            KB1.AddKey("5", Nothing, "")
            KB1.AddKey("6", Nothing, "")
            KB1.AddKey("7", Nothing, "")
            KB1.AddKey("8", Nothing, "")
            KB1.AddKey("9", Nothing, "")
            KB1.AddKey("0", Nothing, "")
            KB1.AddKey("-", Nothing, "")
            KB1.AddKey("=", Nothing, "")
            ' Width 21 makes this key about as wide as two plain keys.
            KB1.AddKey("Backspace", "{BACKSPACE}", "", 21)
            KB1.AddLine()
        End If


        'Second Row
        KB1.AddKey("Tab", "{TAB}", "", 21)
        ' A key given only a caption sends that caption as its text, so this layer types capital
        ' letters.
        KB1.AddKey("Q")
        KB1.AddKey("W")
        KB1.AddKey("E")
        KB1.AddKey("R")
        KB1.AddKey("T")
        KB1.AddKey("Y")
        KB1.AddKey("U")
        KB1.AddKey("I")
        KB1.AddKey("O")
        KB1.AddKey("P")
        KB1.AddKey("[")
        KB1.AddKey("]")
        KB1.AddKey("\")
        KB1.AddLine()

        'Third Row
        KB1.AddKey("Caps Lock", "{CAPSLOCK}", "", 31, , KeyStyle.Normal, 1)
        ' The Caps Lock key above switches to layout 1, the lower-case layer.
        KB1.AddKey("A")
        KB1.AddKey("S")
        KB1.AddKey("D")
        KB1.AddKey("F")
        KB1.AddKey("G")
        KB1.AddKey("H")
        KB1.AddKey("J")
        KB1.AddKey("K")
        KB1.AddKey("L")
        KB1.AddKey(";")
        KB1.AddKey("'")
        KB1.AddLine()

        'Fourth Row
        KB1.AddKey("Shift", "+", , 21, , , 1)
        ' "+" is the SendKeys Shift modifier. Both Shift keys also switch to layout 1.
        KB1.AddKey("Z")
        KB1.AddKey("X")
        KB1.AddKey("C")
        KB1.AddKey("V")
        KB1.AddKey("B")
        KB1.AddKey("N")
        KB1.AddKey("M")
        KB1.AddKey(",")
        KB1.AddKey(".")
        KB1.AddKey("/")
        KB1.AddKey("Shift", "+", , 21, , , 1)
        KB1.AddLine()

        'Fifth Row
        KB1.AddKey("Ctrl", "^", , 21, , , 2)
        ' The Ctrl key above switches to layout 2, the shortcut layer. This 123 key sends nothing
        ' and only switches to layout 3, the symbol pad.
        KB1.AddKey("123", "", , , , KeyStyle.Light, 3)
        ' Width 111 stretches Space across most of the bottom row.
        KB1.AddKey("Space", " ", , 111)
        ' These send the caret movement codes rather than the angle bracket characters shown on
        ' the keys.
        KB1.AddKey("<", "{LEFT}")
        KB1.AddKey(">", "{RIGHT}")
        ' Done With KB1


        KB2 = New LinearKeyboardLayout() ' The Second Layer

        ' Same row structure as KB1, but its captions are the shifted characters.
        If My.Settings.IncludeNumbersOnKeyboard Then
            'First Row
            KB2.AddKey("~", "{~}")
            KB2.AddKey("!")
            KB2.AddKey("@")
            KB2.AddKey("#")
            KB2.AddKey(CurrencySymbol)
            ' The braces are needed because %, ^, +, ~ and the parentheses are SendKeys modifiers
            ' or grouping characters; without them the key would change the next keystroke instead
            ' of typing the character.
            KB2.AddKey("%", "{%}")
            KB2.AddKey("^", "{^}")
            KB2.AddKey("&")
            KB2.AddKey("*")
            KB2.AddKey("(", "{(}", )
            KB2.AddKey(")", "{)}", )
            KB2.AddKey("_")
            KB2.AddKey("+", "{+}")
            KB2.AddKey("Backspace", "{BACKSPACE}", "", 21)
            KB2.AddLine()
        End If


        'Second Row
        KB2.AddKey("Tab", "{TAB}", "", 21)
        KB2.AddKey("q")
        KB2.AddKey("w")
        KB2.AddKey("e")
        KB2.AddKey("r")
        KB2.AddKey("t")
        KB2.AddKey("y")
        KB2.AddKey("u")
        KB2.AddKey("i")
        KB2.AddKey("o")
        KB2.AddKey("p")
        ' Braces themselves are escaped by wrapping them in braces.
        KB2.AddKey("{", "{{}")
        KB2.AddKey("}", "{}}")
        KB2.AddKey("|")
        KB2.AddLine()

        'Third Row
        KB2.AddKey("Caps Lock", "{CAPSLOCK}", "", 31, , KeyStyle.Toggled, 0)
        ' The Caps Lock key above is drawn toggled and returns to layout 0. Shift on this layer
        ' does the same.
        KB2.AddKey("a")
        KB2.AddKey("s")
        KB2.AddKey("d")
        KB2.AddKey("f")
        KB2.AddKey("g")
        KB2.AddKey("h")
        KB2.AddKey("j")
        KB2.AddKey("k")
        KB2.AddKey("l")
        KB2.AddKey(":")
        KB2.AddKey("""")
        KB2.AddLine()

        'Fourth Row
        KB2.AddKey("Shift", "+", , 21, , KeyStyle.Toggled, 0)
        KB2.AddKey("z")
        KB2.AddKey("x")
        KB2.AddKey("c")
        KB2.AddKey("v")
        KB2.AddKey("b")
        KB2.AddKey("n")
        KB2.AddKey("m")
        KB2.AddKey("<")
        KB2.AddKey(">")
        KB2.AddKey("?")
        KB2.AddKey("Shift", "+", , 21, , KeyStyle.Toggled, 0)
        KB2.AddLine()

        'Fifth Row
        KB2.AddKey("Ctrl", "^", , 21, , , 2)
        KB2.AddKey("123", "", , , , KeyStyle.Light, 3)
        KB2.AddKey("Space", " ", , 111)
        KB2.AddKey("<", "{LEFT}")
        KB2.AddKey(">", "{RIGHT}")
        ' Done With KB2


        KB21 = New LinearKeyboardLayout() ' The Second Layer

        ' Layout 2 is reached through Ctrl. Most letters type as usual, but some keys send a Ctrl
        ' combination.
        If My.Settings.IncludeNumbersOnKeyboard Then
            'First Row
            KB21.AddKey("`", )
            KB21.AddKey("1", )
            KB21.AddKey("2", )
            KB21.AddKey("3", )
            KB21.AddKey("4", )
            KB21.AddKey("5", )
            KB21.AddKey("6", )
            KB21.AddKey("7", )
            KB21.AddKey("8", )
            KB21.AddKey("9", )
            KB21.AddKey("0", )
            KB21.AddKey("-", )
            KB21.AddKey("=", )
            KB21.AddKey("Backspace", "{BACKSPACE}", "", 21)
            KB21.AddLine()
        End If


        'Second Row
        KB21.AddKey("Tab", "{TAB}", "", 21)
        KB21.AddKey("q")
        KB21.AddKey("w")
        KB21.AddKey("e")
        KB21.AddKey("r")
        KB21.AddKey("t")
        KB21.AddKey("y")
        ' vbCrLf splits the caption over two lines, with the action on top and the letter below.
        ' "^u" sends Ctrl+U.
        KB21.AddKey("Underline" & vbCrLf & "u", "^u")
        KB21.AddKey("Italic" & vbCrLf & "i", "^i")
        KB21.AddKey("o")
        KB21.AddKey("p")
        KB21.AddKey("[")
        KB21.AddKey("]")
        KB21.AddKey("\")
        KB21.AddLine()

        'Third Row
        KB21.AddKey("Caps Lock", "{CAPSLOCK}", , 31, , , 0)
        KB21.AddKey("Select All" & vbCrLf & "a", "^a")
        KB21.AddKey("s")
        KB21.AddKey("d")
        KB21.AddKey("f")
        KB21.AddKey("g")
        KB21.AddKey("h")
        KB21.AddKey("j")
        KB21.AddKey("k")
        KB21.AddKey("l")
        KB21.AddKey(";")
        KB21.AddKey("'")
        KB21.AddLine()

        'Fourth Row
        KB21.AddKey("Shift", "+", , 21, , , 0)
        KB21.AddKey("Undo" & vbCrLf & "z", "^z")
        KB21.AddKey("Cut" & vbCrLf & "x", "^x")
        KB21.AddKey("Copy" & vbCrLf & "c", "^c")
        KB21.AddKey("Paste" & vbCrLf & "v", "^v")
        KB21.AddKey("Bold" & vbCrLf & "b", "^b")
        KB21.AddKey("n")
        KB21.AddKey("m")
        KB21.AddKey(",")
        KB21.AddKey(".")
        KB21.AddKey("/")
        KB21.AddKey("Shift", "+", , 21, , , 0)
        KB21.AddLine()

        'Fifth Row
        KB21.AddKey("Ctrl", "^", , 21, , KeyStyle.Toggled, 0)
        KB21.AddKey("123", "+", , , , , 3)
        ' The Ctrl key above is drawn toggled and returns to layout 0, so Ctrl acts as a
        ' one-screen toggle.
        KB21.AddKey("Space", " ", , 111)
        KB21.AddKey("<", "{LEFT}")
        KB21.AddKey(">", "{RIGHT}")
        ' Done With KB21


        KB3 = New LinearKeyboardLayout() ' The Third Layer
        ' Layout 3 places symbols on the left and a light-styled digit block on the right, like a
        ' phone keypad: 1-2-3, then 4-5-6, then 7-8-9, then 0.
        KB3.AddKey("!")
        KB3.AddKey("@")
        KB3.AddKey("#")
        KB3.AddKey(CurrencySymbol)
        KB3.AddKey("^", "{^}")
        KB3.AddKey("-")
        KB3.AddKey("+", "{+}")
        ' AddSpace leaves a gap one unit wide to set the digit block apart from the symbols.
        KB3.AddSpace(1)

        KB3.AddKey("1", , , , , KeyStyle.Light)
        KB3.AddKey("2", , , , , KeyStyle.Light)
        KB3.AddKey("3", , , , , KeyStyle.Light)

        KB3.AddSpace(1)
        KB3.AddKey("BackSpace", "{BACKSPACE}")
        KB3.AddLine()

        KB3.AddKey(";")
        KB3.AddKey(":")
        KB3.AddKey("""")
        KB3.AddKey("%", "{%}")
        KB3.AddKey("&")
        KB3.AddKey("/")
        KB3.AddKey("*")

        KB3.AddSpace(1)
        KB3.AddKey("4", , , , , KeyStyle.Light)
        KB3.AddKey("5", , , , , KeyStyle.Light)
        KB3.AddKey("6", , , , , KeyStyle.Light)
        KB3.AddSpace(1)
        KB3.AddKey("Tab", "{TAB}", , , 21)
        KB3.AddLine()

        KB3.AddKey("(", "{(}")
        KB3.AddKey(")", "{)}")
        KB3.AddKey("[")
        KB3.AddKey("]")
        KB3.AddKey("_")
        KB3.AddKey("\")
        KB3.AddKey("=")
        KB3.AddSpace(1)
        KB3.AddKey("7", , , , , KeyStyle.Light)
        KB3.AddKey("8", , , , , KeyStyle.Light)
        KB3.AddKey("9", , , , , KeyStyle.Light)
        KB3.AddSpace(1)
        KB3.AddLine()

        KB3.AddKey("...")
        ' Sends nothing and returns to layout 0.
        KB3.AddKey("abc", "", , , , KeyStyle.Light, 0)
        ' Sends colon, hyphen and closing parenthesis as one string. The closing parenthesis must
        ' be braced to type as a character.
        KB3.AddKey(":-)", "{:}{-}{)}")
        KB3.AddKey("<", "{LEFT}")
        KB3.AddKey(">", "{RIGHT}")
        KB3.AddKey("Space", " ", , 21)
        KB3.AddSpace(1)
        KB3.AddKey("0", , , 21, , KeyStyle.Light)
        KB3.AddKey(".")
        ' Done With KB3

        ' Add the layouts to the keyboard
        defaultkeyboard.Layouts.Add(KB1)
        ' Adding the layouts in this order fixes the indices that the switch keys above rely on.
        ' Reordering these calls would send those keys to the wrong layer.
        defaultkeyboard.Layouts.Add(KB2)
        defaultkeyboard.Layouts.Add(KB21)
        defaultkeyboard.Layouts.Add(KB3)

        ' The caller receives a fully built keyboard that opens on layout 0.
        Return defaultkeyboard

    End Function
    '*********************************************************

End Module
