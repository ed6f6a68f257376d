' Stand-in for MetroFramework (third-party WinForms skin, not to be had here): the style enums the designers set.
Namespace MetroFramework
    Public Enum MetroThemeStyle
        [Default] = 0
        Light = 1
        Dark = 2
    End Enum

    Public Enum MetroColorStyle
        [Default] = 0
        Black
        White
        Silver
        Blue
        Green
        Lime
        Teal
        Orange
        Brown
        Pink
        Magenta
        Purple
        Red
        Yellow
    End Enum

    Public Enum MetroLabelSize
        Small = 0
        Medium = 1
        Tall = 2
    End Enum

    Public Enum MetroTextBoxSize
        Small = 0
        Medium = 1
        Tall = 2
    End Enum

    Public Enum MetroComboBoxSize
        Small = 0
        Medium = 1
        Tall = 2
    End Enum

    Public Enum MetroCheckBoxSize
        Small = 0
        Medium = 1
        Tall = 2
    End Enum

    Public Enum MetroButtonSize
        Small = 0
        Medium = 1
        Tall = 2
    End Enum
End Namespace
