' Stand-in for DevComponents Editors: DateTimeInput, built on the stock DateTimePicker (Value As Date).
Namespace DevComponents.Editors.DateTimeAdv

    Public Class DateTimeInput
        Inherits DateTimePicker
    End Class

End Namespace
