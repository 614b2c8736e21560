' Stand-in for DevComponents Editors: InputButtonSettings, the settings of an input's button (.ButtonFreeText), kept.
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors

    Public Class InputButtonSettings
        Public Property Shortcut As eShortcut = eShortcut.None
    End Class

End Namespace
