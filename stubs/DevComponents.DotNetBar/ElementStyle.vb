' Stand-in for DevComponents DotNetBar: ElementStyle, the style object behind .BackgroundStyle and .Border (kept, not drawn).
Namespace DevComponents.DotNetBar

    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType = eCornerType.Square
    End Class

End Namespace
