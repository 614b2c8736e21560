' Stand-in for DevComponents DotNetBar: SuperTabItem, one tab, built on the stock TabPage (TabFont and GlobalItem kept).
Namespace DevComponents.DotNetBar

    Public Class SuperTabItem
        Inherits TabPage

        Public Property TabFont As Font
        Public Property GlobalItem As Boolean = True
    End Class

End Namespace
