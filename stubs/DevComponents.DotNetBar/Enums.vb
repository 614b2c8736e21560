' Stand-in for DevComponents DotNetBar: the style enums that designer code sets (kept, not drawn).
Namespace DevComponents.DotNetBar

    Public Enum eButtonColor
        Office2007WithBackground
        BlueWithBackground
        OrangeWithBackground
        BlueOrb
        Orange
        Magenta
        Flat
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        StyleManagerControlled
        Office2007
        Office2010
        VS2005
        VS2010
        Windows7
    End Enum

    ' Values are the Keys codes of the shortcut.
    Public Enum eShortcut
        None = 0
        F2 = Keys.F2
    End Enum

End Namespace
