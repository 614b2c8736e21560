' Stand-in for DevComponents DotNetBar: TextBoxItem, a text box on a bar, built on the stock ToolStripTextBox (Text, Enabled, Focus).
Namespace DevComponents.DotNetBar

    Public Class TextBoxItem
        Inherits ToolStripTextBox
    End Class

End Namespace
