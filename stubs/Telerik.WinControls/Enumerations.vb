' Stand-in for Telerik UI for WinForms: the enumerations, event arguments and theme component that
' the non-grid controls use.
Imports System.ComponentModel

Namespace Telerik.WinControls.Enumerations

    ''' <summary>The state of a check box or radio button; values match System.Windows.Forms.CheckState.</summary>
    Public Enum ToggleState
        Off = 0
        [On] = 1
        Indeterminate = 2
    End Enum

End Namespace

Namespace Telerik.WinControls.UI

    Public Class StateChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property ToggleState As Enumerations.ToggleState

        Public Sub New(state As Enumerations.ToggleState)
            ToggleState = state
        End Sub
    End Class

    Public Delegate Sub StateChangedEventHandler(sender As Object, args As StateChangedEventArgs)

    Public Enum PageViewMode
        Strip = 0
        Stack = 1
        Outlook = 2
        ExplorerBar = 3
        Backstage = 4
    End Enum

    <Flags>
    Public Enum StripViewButtons
        None = 0
        Scroll = 1
        Close = 2
        ItemList = 4
        All = -1
    End Enum

End Namespace

Namespace Telerik.WinControls.Themes

    ''' <summary>A theme component; the stand-in draws with the stock look, so it only carries its name.</summary>
    Public Class CrystalTheme
        Inherits Component

        Public ReadOnly Property ThemeName As String = "Crystal"
    End Class

End Namespace
