' Stand-in for DevComponents DotNetBar: Office2007Form, built on the stock Form (glass and corner settings kept, not drawn).
Namespace DevComponents.DotNetBar

    Public Class Office2007Form
        Inherits Form

        Public Property EnableGlass As Boolean = True
        Public Property TopRightCornerSize As Integer
    End Class

End Namespace
