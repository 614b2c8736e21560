' Stand-in for DevComponents DotNetBar: DataGridViewX, built on the stock DataGridView (the original adds only looks).
Namespace DevComponents.DotNetBar.Controls

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

End Namespace
