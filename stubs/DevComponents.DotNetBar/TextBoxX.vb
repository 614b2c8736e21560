' Stand-in for DevComponents DotNetBar: TextBoxX, built on the stock TextBox (Border and focus highlight kept, not drawn).
Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox

        Public ReadOnly Property Border As New ElementStyle()
        Public Property FocusHighlightEnabled As Boolean
    End Class

End Namespace
