' Stand-in for DevComponents DotNetBar: ComboBoxEx, built on the stock ComboBox, which draws its own items.
' DrawMode and ItemHeight that designer code sets are kept, not applied: the original draws the items itself,
' and the stock list under Mono shows no item text with a set ItemHeight.
Namespace DevComponents.DotNetBar.Controls

    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property FocusHighlightEnabled As Boolean
        Public Property Style As eDotNetBarStyle = eDotNetBarStyle.Office2007
        Public Shadows Property DrawMode As DrawMode = DrawMode.Normal
        Public Shadows Property ItemHeight As Integer = 15
    End Class

End Namespace
