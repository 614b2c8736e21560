' Stand-in for DevComponents Editors: IntegerInput, a whole-number input built on the stock TextBox (see NumericInputBase).
Namespace DevComponents.Editors

    Public Class IntegerInput
        Inherits NumericInputBase

        Public Sub New()
            MyBase.New(True, Integer.MinValue, Integer.MaxValue)
        End Sub

        Public Property Value As Integer
            Get
                Return CInt(Number)
            End Get
            Set(value As Integer)
                Number = value
            End Set
        End Property

        Public Property MinValue As Integer
            Get
                Return CInt(NumberMin)
            End Get
            Set(value As Integer)
                NumberMin = value
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return CInt(NumberMax)
            End Get
            Set(value As Integer)
                NumberMax = value
            End Set
        End Property

        Public Property Increment As Integer
            Get
                Return CInt(NumberStep)
            End Get
            Set(value As Integer)
                NumberStep = value
            End Set
        End Property
    End Class

End Namespace
